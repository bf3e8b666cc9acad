/*
 * Lets the designer show a Bevel as one line of text and edit it as an expandable group of
 * sub-properties, building a new Bevel from the sub-property values whenever one of them changes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.Reflection;
using System.Collections;
using System.Windows.Forms;
using System.Drawing.Design;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Provides a way to convert Bevel objects to different representations and back
	/// </summary>
	public class BevelConverter : TypeConverter
	{
		/// <summary>
		/// Converts the Bevel object to specified presentation.
		/// </summary>
		public override object ConvertTo(ITypeDescriptorContext context,
				CultureInfo culture, object value, Type destinationType)
		{
			// Style Raised with only OutterBorder set becomes "Raised+OutterBorder"; every other
			// target type goes to the base converter.
			if (destinationType == typeof(string))
			{
				Bevel b = (Bevel)value;
				return b.Style.ToString() +
					(b.OutterBorder ? "+OutterBorder" : "") +
					(b.InnerBorder ? "+InnerBorder" : "");
			}
			return base.ConvertTo(context, culture, value, destinationType);
		}

		public override object CreateInstance(ITypeDescriptorContext context,
			System.Collections.IDictionary propertyValues)
		{
			// Keys missing from the dictionary fall back to BevelStyle.None and false, so a
			// partial set of values still produces a Bevel.
			BevelStyle s = BevelStyle.None;
			bool o = false;
			bool i = false;
			if (propertyValues.Contains("Style"))
				s = (BevelStyle)propertyValues["Style"];
			if (propertyValues.Contains("OutterBorder"))
				o = (bool)propertyValues["OutterBorder"];
			if (propertyValues.Contains("InnerBorder"))
				i = (bool)propertyValues["InnerBorder"];
			return new Bevel(s,o,i);
		}

		/// <summary>
		/// Returning true makes the property grid call CreateInstance rather than set the
		/// sub-property on the existing object.
		/// </summary>
		public override bool GetCreateInstanceSupported(ITypeDescriptorContext context)
		{
			return true;
		}
		/// <summary>
		/// Exposes Bevel's own properties, such as Style, OutterBorder and InnerBorder, so the grid
		/// can expand the value into editable entries.
		/// </summary>
		public override PropertyDescriptorCollection GetProperties(
			ITypeDescriptorContext context, object value, Attribute[] attributes)
		{
			return TypeDescriptor.GetProperties(typeof(Bevel), attributes);
		}
		public override bool GetPropertiesSupported(ITypeDescriptorContext context)
		{
			return true;
		}
	}
}
