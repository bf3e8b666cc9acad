/*
 * Lets the Windows Forms designer display, edit and persist a Text3D value. ConvertTo renders the
 * value either as a one-line summary for the property grid or as an InstanceDescriptor naming
 * Text3D's four-argument constructor, so generated code rebuilds it with that constructor.
 * GetProperties exposes its sub-properties so the grid can expand them, and CreateInstance builds
 * a new value from the edited sub-properties.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Collections;
using System.ComponentModel.Design.Serialization;//InstanceDescriptor;
namespace JalveVex.Windows.Forms.Magnetic {	


	internal class Text3DConverter: TypeConverter {

		public override bool CanConvertTo(ITypeDescriptorContext context, Type type) {
			return type == typeof(InstanceDescriptor) || type == typeof(string) || base.CanConvertTo (context, type);
		}

		public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type destinationType) {
			Text3D t = (Text3D)value;
			if(destinationType == typeof(string)) {
				// For example, with the shadow on and the highlight off, the result is
				// "ShadowColor = Color [Black],No Highlight", using Color's own ToString.
				string s = "";
				if(t.Shadow) {
					s = "ShadowColor = " + t.ShadowColor.ToString();
				}
				else {
					s = "No Shadow";
				}
				if(t.Highlight) {
					return s + ",HighlightColor = " + t.HighlightColor.ToString();
				}
				else {
					return s + ",No Highlight";
				}
			}
			else if (destinationType == typeof(InstanceDescriptor)) {
				ConstructorInfo ci = typeof(Text3D).GetConstructor( new Type[] { typeof(bool), typeof(bool), typeof(Color), typeof(Color)});
				return new InstanceDescriptor(ci, new object[] { t.Shadow, t.Highlight, t.ShadowColor, t.HighlightColor });
			}
			else 
				return base.ConvertTo (context, culture, value, destinationType);
		}

		public override object CreateInstance(ITypeDescriptorContext context, IDictionary propertyValues) {
			// Every key must be present and hold the right type, or the cast throws; the argument
			// order matches the constructor that the InstanceDescriptor names.
			return new Text3D( (bool)propertyValues["Shadow"],
				(bool)propertyValues["Highlight"],
				(Color)propertyValues["ShadowColor"],
				(Color)propertyValues["HighlightColor"]);
		}

		public override bool GetCreateInstanceSupported(ITypeDescriptorContext context) {
			return true;
		}

		public override PropertyDescriptorCollection GetProperties(ITypeDescriptorContext context, object value, Attribute[] attributes) {
			return TypeDescriptor.GetProperties(typeof(Text3D), attributes);
		}

		public override bool GetPropertiesSupported(ITypeDescriptorContext context) {
			return true;
		}
	}
}
