/*
 * Opens a fixed-size modal form holding a PropertyGrid bound to the value being edited, so every
 * public property of that object can be changed in one dialog. If the value or the provider is
 * null, or no editor service is offered, the value comes back untouched and no form is shown.
 * After the form closes, ChartFont and Palettes values are rebuilt through TryParse from the
 * grid's object; any other type is returned as the same object the grid edited.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace Guna.Charts.WinForms.Design
{
    public class ChartPropertyEditor :
        UITypeEditor
    {
        private object value;
        public override object EditValue
            (ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            // Kept in a field so the form title and the grid use the object passed to this call.
            this.value = value;

            if (value != null && provider != null)
            {
                if
                (provider.GetService(typeof(IWindowsFormsEditorService)) is IWindowsFormsEditorService service)
                {
                    Form form = new Form()
                    {
                        FormBorderStyle = FormBorderStyle.FixedDialog,
                        Text = this.value.GetType().Name + Module.DecipherText("1675505E455F34", "6604512F355A34"),
                        Size = new Size(500, 400),
                        StartPosition = FormStartPosition.CenterScreen,
                        ShowInTaskbar = false
                    };

                    var grid = new PropertyGrid();
                    grid.SelectedObject = this.value;
                    grid.Dock = DockStyle.Fill;

                    form.Controls.Add(grid);
                    // The dialog result is not read, so whatever the grid holds when the form
                    // closes is used.
                    form.ShowDialog();

                    // For these two types the caller receives what TryParse builds from the edited
                    // object rather than that object.
                    if (value is ChartFont)
                        value = ChartFont.TryParse((ChartFont)grid.SelectedObject);

                    if (value is Palettes)
                        value = Palettes.TryParse((Palettes)grid.SelectedObject);

                    form.Dispose();
                }
            }

            return value;
        }

        public override UITypeEditorEditStyle GetEditStyle
            (ITypeDescriptorContext context)
        {
            // Modal tells the grid to show an ellipsis button, which calls EditValue.
            return UITypeEditorEditStyle.Modal;
        }
    }
}
