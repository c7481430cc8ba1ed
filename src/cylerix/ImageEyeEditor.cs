/*
 * A design-time editor that opens a live ImageEye in a drop-down, so the user can click through
 * the images. It then returns the chosen image in the same type it was given, either the enum or
 * an int.
 */
using System;
using System.Drawing.Design;
using System.Windows.Forms.Design;

namespace cylerix
{
    public class ImageEyeEditor : System.Drawing.Design.UITypeEditor
    {
        public override System.Drawing.Design.UITypeEditorEditStyle GetEditStyle(System.ComponentModel.ITypeDescriptorContext context)
        {
            return System.Drawing.Design.UITypeEditorEditStyle.DropDown;
        }

        public override object EditValue(System.ComponentModel.ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            // Any other value type is returned unchanged, with no drop-down.
            if (value.GetType() != typeof(ImageEye.ImageEyeColor) && value.GetType() != typeof(int)) return value;
            IWindowsFormsEditorService editorService = (IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
            if (editorService != null)
            {
                ImageEye eye = new ImageEye((int) value);
                // Blocks until the drop-down closes, so eye.EyeColor afterwards holds the last
                // image that was clicked.
                editorService.DropDownControl(eye);
                if (value.GetType() == typeof(ImageEye.ImageEyeColor)) return eye.EyeColor;
                if (value.GetType() == typeof(int)) return (int)eye.EyeColor;
            }
            return value;
        }
    }
}
