namespace JalveVex.Windows.Forms.Magnetic
{
	/// <summary>
	/// Shapes ShapeGenerator can outline. Members 0 to 17 have the values of the widgets
	/// library's ShapeKinds.
	/// </summary>
	public enum ShapeKinds
	{
		Rectangle = 0,
		RoundedRectangle = 1,
		Ellipse = 2,
		Diamond = 3,
		UpArrow = 4,
		DownArrow = 5,
		LeftArrow = 6,
		RightArrow = 7,
		UpRectArrow = 8,
		DownRectArrow = 9,
		LeftRectArrow = 10,
		RightRectArrow = 11,
		UpTriangle = 12,
		DownTriangle = 13,
		LeftTriangle = 14,
		RightTriangle = 15,
		Octagon = 16,
		Parallelogram = 17,
		/// <summary>The counterpart of LeftArrow: a block arrow pointing right.</summary>
		Arrow = 18,
		/// <summary>Tag shape: a rectangle with a short point on the left.</summary>
		ArrowLeft = 19,
		ArrowRight = 20,
		/// <summary>Chevron: a point on the left and a notch on the right.</summary>
		Arrow2Left = 21,
		Arrow2Right = 22,
		/// <summary>Bent arrow: up from the lower left, then right.</summary>
		Arrow90CW = 23,
		/// <summary>Bent arrow: up from the lower right, then left.</summary>
		Arrow90CCW = 24,
		/// <summary>Rectangle whose left end is a half ellipse.</summary>
		Left = 25,
		Right = 26
	}

	public enum ButtonFaceStyle
	{
		Flat,
		Gradient,
		Gradient3D
	}

	public enum FlatStyle3D
	{
		Normal,
		Flat
	}

	/// <summary>
	/// Same names and values as the widgets library's BevelStyle.
	/// </summary>
	public enum BevelStyles
	{
		None = 0,
		Flat = 1,
		Single = 2,
		Double = 3,
		Raised = 4,
		Lowered = 5,
		DoubleRaised = 6,
		DoubleLowered = 7,
		FrameRaised = 8,
		FrameLowered = 9
	}

	/// <summary>
	/// UpDown shows the pin out and in; PinOnly shows it only while the button is pressed.
	/// </summary>
	public enum RadioButtonStyle
	{
		UpDown,
		PinOnly
	}
}
