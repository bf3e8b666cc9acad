/*
 * Design-time editor that opens an AboutForm as a modal dialog through the Windows Forms editor
 * service and disposes it afterwards. It only acts when a property grid edits a property on a real
 * component instance. It never changes the property: EditValue returns null in every case.
 * GetEditStyle asks for the modal (ellipsis) style only when there is such an instance.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Drawing.Design;

namespace JalveVex.Win.Widgets
{
	#region Editor Implementation
	/// <summary>
	/// Summary description for AboutEditor.
	/// </summary>
	internal class AboutEditor : UITypeEditor
	{
		/// <summary>
		/// Set on each EditValue call, and stays null when the provider offers no editor service.
		/// </summary>
		IWindowsFormsEditorService edSvc = null;
		public AboutEditor()
		{
		}

        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            if (context != null && context.Instance != null && provider != null)
            {
                edSvc = (IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
                if (edSvc != null)
                {
                    AboutForm form = new AboutForm();
                    edSvc.ShowDialog(form);
                    form.Dispose();
                }
            }
            return null;
        }

        public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
        {
            if (context != null && context.Instance != null)
                return UITypeEditorEditStyle.Modal;
            return base.GetEditStyle(context);
        }

	}



	#endregion
}
