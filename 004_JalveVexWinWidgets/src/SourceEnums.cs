/*
 * Declares plain enumerations of appearance and behaviour options. ShapeKinds alone carries a
 * design-time attribute that binds it to ShapeEditor as its UITypeEditor for property-grid
 * editing.
 */
using System;
using JalveVex.Win.Widgets.Design;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Values run from 0 to 9, with None as the zero default.
	/// </summary>
	public enum BevelStyle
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

	public enum ButtonBehaviour
	{
		Normal=0,
		CheckBox=1,
		RadioButton=2
	}
	public enum FaceStyle
	{
		Smooth=0,
		RaisedNotch=1,
		LoweredNotch=2
	}

	public enum FlatStyle3D
	{
		Normal,
		Flat
	}

	public enum ImageMode
	{
		Stretch,
		Center
	}

	public enum LightStyle
	{
		Square,
		Round
	}

	public enum OdometerStyle
	{
		Mechanic,
		Modern
	}

	public enum Orientation
	{
		Vertical,
		Horizontal
	}

	public enum ScaleColorMode
	{
		SingleColor,
		Sections
	}

	/// <summary>
	/// Enumeration space for Shapes
	/// </summary>
	[System.ComponentModel.Editor(typeof(ShapeEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public enum ShapeKinds
	{
		/// <summary>
		/// Values are explicit and contiguous from 0 to 18, with None last rather than zero.
		/// </summary>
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
		None = 18
	}

	/// <summary>
	/// Only None is numbered; TopLeft to Internal take 1 to 4 in declaration order.
	/// </summary>
	public enum SliderElementsPosition
	{
		None=0,
		TopLeft,
		BottomRight,
		Both,
		Internal
	}

	public enum SliderStyle
	{
		Led,
		Value,
		Image
	}

	public enum TextScrollStyle{
		RightToLeft,
		LeftToRight,
		Reverse
	}
}
