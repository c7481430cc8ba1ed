/*
 * Builds a demo window that implements IGeneralView. Operation clicks from both the toolbar and
 * the context menu go to the same three handlers, which write the clicked item's text to the
 * status line. A filter click goes through the viewFilter property, whose setter stores the value
 * and then reports it. Eye colour changes are reported the same way, and the property grid edits
 * that same eye. ShowStatus is where all of this status text gets set.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace cylerix
{
    /// <summary>
    /// The library's example: a view that ViewToolStrip and ViewContextMenu drive, an ImageEye, and
    /// a PropertyGrid whose EyeColor property opens ImageEyeEditor. The status line tells what was done.
    /// </summary>
    public class ExampleForm : Form, IGeneralView
    {
        private GeneralViewClasses.viewFilter filter;
        /// <summary>
        /// Created with the field so that it exists before the constructor adds it to the status
        /// strip.
        /// </summary>
        private ToolStripStatusLabel statusLabel = new ToolStripStatusLabel("Ready");

        public ExampleForm()
        {
            Text = "cylerix example";
            ClientSize = new Size(420, 320);

            ViewToolStrip toolStrip = new ViewToolStrip();
            toolStrip.AddClicked += AddClick;
            toolStrip.DeleteClicked += DeleteClick;
            toolStrip.ModifyClicked += ModifyClick;
            // Assigns through the property rather than the field, so the status line reports the
            // new filter as well.
            toolStrip.FilterClicked += (sender, value) => viewFilter = value;

            ViewContextMenu menu = new ViewContextMenu();
            menu.AddClicked += AddClick;
            menu.DeleteClicked += DeleteClick;
            menu.ModifyClicked += ModifyClick;
            ContextMenuStrip = menu;

            ImageEye eye = new ImageEye();
            eye.Location = new Point(10, 40);
            // The lambda captures the local eye, so it reads the colour after each change.
            eye.EyeColorChanged += (sender, e) => ShowStatus("Eye: " + eye.EyeColor);

            PropertyGrid grid = new PropertyGrid();
            grid.SetBounds(120, 40, 290, 250);
            // The grid shows and edits the eye's own properties, so an edit there raises
            // EyeColorChanged above.
            grid.SelectedObject = eye;

            StatusStrip status = new StatusStrip();
            status.Items.Add(statusLabel);
            Controls.AddRange(new Control[] { eye, grid, toolStrip, status });
        }

        private void ShowStatus(string text)
        {
            statusLabel.Text = text;
        }

        /// <summary>
        /// The sender must be a ToolStripItem; any other sender makes the cast throw before the
        /// status line changes.
        /// </summary>
        public void AddClick(object sender, EventArgs e) { ShowStatus("Add: " + ((ToolStripItem)sender).Text); }
        public void DeleteClick(object sender, EventArgs e) { ShowStatus("Delete: " + ((ToolStripItem)sender).Text); }
        public void ModifyClick(object sender, EventArgs e) { ShowStatus("Modify: " + ((ToolStripItem)sender).Text); }

        public GeneralViewClasses.viewFilter viewFilter
        {
            get { return filter; }
            // The value is stored before it is reported, so a read of the property during
            // ShowStatus already sees it.
            set { filter = value; ShowStatus("Filter: " + value); }
        }

        /// <summary>
        /// WinForms needs a single-threaded apartment on its UI thread.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.Run(new ExampleForm());
        }
    }
}
