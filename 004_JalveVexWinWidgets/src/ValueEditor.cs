using System;
using System.Windows.Forms.Design;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Design-time drop-down that edits an int property using a horizontal AdvancedSlider. The
	/// slider's range is copied from the instance being edited.
	/// </summary>
	class ValueEditor : System.Drawing.Design.UITypeEditor
	{
		/// <summary>
		/// Stored in a field so the MouseUp handler can close the drop-down it opened.
		/// </summary>
		IWindowsFormsEditorService edSvc = null;

		public override object EditValue(System.ComponentModel.ITypeDescriptorContext context,
			   IServiceProvider provider, object value)
		{
			// Without a context, instance or provider, the value is returned unchanged.
			if(context != null && context.Instance != null && provider != null)
			{
				edSvc = (IWindowsFormsEditorService)provider.GetService(
					typeof(IWindowsFormsEditorService));
				if(edSvc != null)
				{
					// create an instance of the UI editor control,
					AdvancedSlider advSlider = new AdvancedSlider();

					// close the drop-down when the mouse is released,
					advSlider.MouseUp += new System.Windows.Forms.MouseEventHandler(ValueChanged);

					// provide editor form with current property value,
					SetEditorProps((ValuePresenter)context.Instance, advSlider);
					// Assumes the property being edited is an int and the instance is a
					// ValuePresenter. Anything else throws a cast exception.
					advSlider.Value = (int)value;

					// display editor form as drop-down,
					edSvc.DropDownControl(advSlider);

					// and obtain new value from the editor
					value = advSlider.Value;
				}
			}
			return value;
		}

		public override System.Drawing.Design.UITypeEditorEditStyle GetEditStyle(
					System.ComponentModel.ITypeDescriptorContext context)
		{
			// Falls back to the base editing style when there is no instance, so no drop-down is
			// offered in that case.
			if(context == null || context.Instance == null)
				return base.GetEditStyle(context);

			// indicate that we want a drop-down style editor
			return System.Drawing.Design.UITypeEditorEditStyle.DropDown;
		}

		protected virtual void SetEditorProps(ValuePresenter editingInstance, AdvancedSlider editor)
		{
			// Minimum is assigned before Maximum. A slider that clamps may fail on ranges that do
			// not overlap its defaults.
			editor.Size = new System.Drawing.Size(300,  90);
			editor.Orientation = Orientation.Horizontal;
			editor.Minimum = editingInstance.Minimum;
			editor.Maximum = editingInstance.Maximum;
		}

		void ValueChanged(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			if(edSvc != null)
			{
				edSvc.CloseDropDown();
			}
		}
	}
}
