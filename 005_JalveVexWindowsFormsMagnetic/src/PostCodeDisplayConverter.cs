/*
 * A TypeConverter that lets a property grid show a PostCodeDisplay value as an expandable entry.
 * The collapsed text is its digit size, and the expanded child rows come from the PostCodeDisplay
 * type's properties. When a child is edited, the grid hands back all values and CreateInstance
 * builds a fresh object from them.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.Drawing.Design;
using System.Drawing;
using System.Collections;

namespace JalveVex.Windows.Forms.Magnetic
{
	public class PostCodeDisplayConverter : TypeConverter
	{
		public override object ConvertTo(ITypeDescriptorContext context, CultureInfo culture, object value, Type destinationType)
		{
			if (destinationType == typeof(string))
			{
				// The cast assumes value is a PostCodeDisplay. Example: DigitWidth 8 and
				// DigitHeight 12 give "8x12".
				PostCodeDisplay mp = (PostCodeDisplay)value;

				return mp.DigitWidth.ToString() + 'x' + mp.DigitHeight.ToString();
			}
			return base.ConvertTo(context, culture, value, destinationType);
		}

		public override object CreateInstance(ITypeDescriptorContext context, IDictionary propertyValues)
		{
			// Any key missing from the dictionary keeps the value a new PostCodeDisplay starts
			// with. Present values are cast directly to int, Color or bool.
			PostCodeDisplay mp;

			mp = new PostCodeDisplay();

			if (propertyValues.Contains(("DigitWidth")))
			{
				mp.DigitWidth = (int)propertyValues["DigitWidth"];
			}
			if (propertyValues.Contains(("DigitHeight")))
			{
				mp.DigitHeight = (int)propertyValues["DigitHeight"];
			}
			if (propertyValues.Contains(("DigitSpace")))
			{
				mp.DigitSpace = (int)propertyValues["DigitSpace"];
			}
			if (propertyValues.Contains(("SegmentSpace")))
			{
				mp.SegmentSpace = (int)propertyValues["SegmentSpace"];
			}
			if (propertyValues.Contains(("SegmentThickness")))
			{
				mp.SegmentThickness = (int)propertyValues["SegmentThickness"];
			}
			if (propertyValues.Contains(("ActiveColor")))
			{
				mp.ActiveColor = (Color)propertyValues["ActiveColor"];
			}
			if (propertyValues.Contains(("InactiveColor")))
			{
				mp.InactiveColor = (Color)propertyValues["InactiveColor"];
			}
			if (propertyValues.Contains(("AntiAlias")))
			{
				mp.AntiAlias = (bool)propertyValues["AntiAlias"];
			}

			return mp;

		}

		/// <summary>
		/// Returning true tells the property grid to rebuild the whole object through
		/// CreateInstance after any child property change.
		/// </summary>
		public override bool GetCreateInstanceSupported(ITypeDescriptorContext context)
		{
			return true;
		}


		public override PropertyDescriptorCollection GetProperties(ITypeDescriptorContext context, object value, Attribute[] attributes)
		{
			// The properties come from the type rather than from the value instance, filtered by
			// the attributes the grid passes in.
			return TypeDescriptor.GetProperties(typeof(PostCodeDisplay), attributes);
		}

		public override bool GetPropertiesSupported(ITypeDescriptorContext context)
		{
			return true;
		}
	}
}
