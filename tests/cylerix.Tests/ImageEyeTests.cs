/*
 * Tests how ImageEye cycles its colour on a click and that every colour has an image. Also tests
 * that ImageEyeEditor returns the next colour in the type the caller passed. The editor tests act
 * as their own service provider. Their DropDownControl clicks the eye once, so EditValue sees
 * exactly one step.
 */
using System;
using System.Reflection;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using Xunit;

// Mono's WinForms crashes when controls are made on several threads at once.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace cylerix
{
    public class ImageEyeTests
    {
        /// <summary>
        /// A click as the user makes it: the mouse goes down on the eye's picture.
        /// </summary>
        internal static void Click(ImageEye eye)
        {
            // OnMouseDown is protected, so reflection calls it. The first child is the eye's
            // picture, the same PictureBox that EveryColourHasAnImage reads.
            typeof(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(eye.Controls[0], new object[] { new MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0) });
        }

        [Fact]
        public void ClickShowsTheNextColourAndWrapsFromWolverine()
        {
            ImageEye eye = new ImageEye();
            int changes = 0;
            eye.EyeColorChanged += (sender, e) => changes++;
            // One click from a new eye gives Data and exactly one change event.
            Click(eye);
            Assert.Equal(ImageEye.ImageEyeColor.Data, eye.EyeColor);
            Assert.Equal(1, changes);
            // Setting the property counts as a change too. That is why, after the second click,
            // the total is 3 and not 2.
            eye.EyeColor = ImageEye.ImageEyeColor.Wolverine;
            Click(eye);
            Assert.Equal(ImageEye.ImageEyeColor.Cillian, eye.EyeColor);
            Assert.Equal(3, changes);
        }

        [Fact]
        public void EveryColourHasAnImage()
        {
            // The values are read as int to exercise the int constructor for each colour.
            foreach (int color in Enum.GetValues(typeof(ImageEye.ImageEyeColor)))
                Assert.NotNull(((PictureBox)new ImageEye(color).Controls[0]).Image);
        }
    }

    /// <summary>
    /// Serves as the designer's drop-down service, which clicks the eye that it is shown.
    /// </summary>
    public class ImageEyeEditorTests : IServiceProvider, IWindowsFormsEditorService
    {
        public object GetService(Type serviceType)
        {
            // Only the editor service is offered; any other request gets null.
            return serviceType == typeof(IWindowsFormsEditorService) ? this : null;
        }
        void IWindowsFormsEditorService.DropDownControl(Control control) { ImageEyeTests.Click((ImageEye)control); }
        void IWindowsFormsEditorService.CloseDropDown() { }
        DialogResult IWindowsFormsEditorService.ShowDialog(Form dialog) { return DialogResult.None; }

        [Fact]
        public void EditValueReturnsTheNextColourInTheCallersType()
        {
            ImageEyeEditor editor = new ImageEyeEditor();
            // Three cases: an enum in gives an enum out, the int 2 gives 3, and a string comes
            // back as it was passed.
            Assert.Equal(ImageEye.ImageEyeColor.Sauron, editor.EditValue(null, this, ImageEye.ImageEyeColor.Data));
            Assert.Equal(3, editor.EditValue(null, this, 2));
            Assert.Equal("Data", editor.EditValue(null, this, "Data"));
        }
    }
}
