/*
 * Lets a designer property grid show a DigitsDisplay as one expandable entry. The entry is
 * summarized as a size string, its sub-properties come from DigitsDisplay's descriptors, and each
 * edit is applied by building a new instance.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Design;
using System.Drawing;

namespace JalveVex.Win.Widgets
{
	public class DigitsDisplayConverter : TypeConverter
	{
		public override object ConvertTo(ITypeDescriptorContext context, 
				System.Globalization.CultureInfo culture, object value, 
				Type destinationType)
		{
			// A DigitsDisplay with DigitWidth 12 and DigitHeight 20 reads "12x20". Other target
			// types go to the base converter.
			if (destinationType == typeof(string)) {
				DigitsDisplay dd = (DigitsDisplay)value;
				return dd.DigitWidth + "x" + dd.DigitHeight;
			}
			return base.ConvertTo(context, culture, value, destinationType);
		}

		public override object CreateInstance(ITypeDescriptorContext context, 
				System.Collections.IDictionary propertyValues)
		{
			// Keys missing from the dictionary keep the new object's defaults. A present value of
			// another type makes its cast throw.
			DigitsDisplay obj = new DigitsDisplay();
			if (propertyValues.Contains("DigitWidth")) {
				obj.DigitWidth=(int)propertyValues["DigitWidth"];
			}
			if (propertyValues.Contains("DigitHeight")) {
				obj.DigitHeight =(int)propertyValues["DigitHeight"];
			}
			if (propertyValues.Contains("DigitSpace")) {
				obj.DigitSpace = (int)propertyValues["DigitSpace"];
			}
			if (propertyValues.Contains("SegmentSpace")) {
				obj.SegmentSpace = (int)propertyValues["SegmentSpace"];
			}
			if (propertyValues.Contains("SegmentThickness")) {
				obj.SegmentThickness =(int)propertyValues["SegmentThickness"];
			}
			if (propertyValues.Contains("ActiveColor")) {
				obj.ActiveColor = (Color)propertyValues["ActiveColor"];
			}
			if (propertyValues.Contains("InactiveColor")) {
				obj.InactiveColor = (Color)propertyValues["InactiveColor"];
			}
			if (propertyValues.Contains("AntiAlias")) {
				obj.AntiAlias = (bool)propertyValues["AntiAlias"];
			}
			return obj;
		}

		public override bool GetCreateInstanceSupported(
				ITypeDescriptorContext context)
		{
			// Makes the grid rebuild the object through CreateInstance when any sub-property
			// changes.
			return true;
		}
		public override System.ComponentModel.PropertyDescriptorCollection GetProperties(
			ITypeDescriptorContext context, 
				object value, 
				System.Attribute[] attributes)
		{
			// Only the attributes filter is used; context and value are ignored.
			return TypeDescriptor.GetProperties(typeof(DigitsDisplay), attributes);
		}

		public override bool GetPropertiesSupported(ITypeDescriptorContext context)
		{
			return true;
		}
	}
}
