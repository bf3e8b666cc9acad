namespace JalveVex.Windows.Forms.Magnetic
{
	/// <summary>
	/// Seven-segment digit painter: the widgets library's DigitsDisplay, edited through
	/// PostCodeDisplayConverter.
	/// </summary>
	[System.ComponentModel.TypeConverter(typeof(PostCodeDisplayConverter))]
	public class PostCodeDisplay : JalveVex.Win.Widgets.DigitsDisplay
	{
	}
}
