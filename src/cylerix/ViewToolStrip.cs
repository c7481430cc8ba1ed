/*
 * A tool strip with three image buttons for add, delete and modify, followed by three filter
 * buttons that behave like a radio group. The operation clicks are passed through unchanged to
 * AddClicked, DeleteClicked and ModifyClicked. All three filter buttons share setViewFilterClick,
 * which tells them apart by reference, raises FilterClicked with the matching viewFilter and then
 * checks only the clicked button. The show-all button starts checked, which matches All, the first
 * value of viewFilter.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace cylerix
{
    public class ViewToolStrip : ToolStrip
    {
        public event ElementOperationClickDelegate AddClicked;
        public event ElementOperationClickDelegate DeleteClicked;
        public event ElementOperationClickDelegate ModifyClicked;
        public event FilterClickDelegate FilterClicked;

        /// <summary>
        /// These are the add, delete and modify buttons, in that order, matching the three click
        /// handlers below.
        /// </summary>
        private ToolStripButton toolStripButton1;
        private ToolStripButton toolStripButton2;
        private ToolStripButton toolStripButton3;
        private ToolStripSeparator toolStripSeparator1;
        private ToolStripButton showAllButton;
        private ToolStripButton showTrollsButton;
        private ToolStripButton showOaksButton;

        public ViewToolStrip()
        {
            InitializeComponents();
        }
        private void InitializeComponents()
        {
            SuspendLayout();
            
            toolStripButton1 = new ToolStripButton();
            toolStripButton2 = new ToolStripButton();
            toolStripButton3 = new ToolStripButton();
            toolStripSeparator1 = new ToolStripSeparator();
            showAllButton = new ToolStripButton();
            showTrollsButton = new ToolStripButton();
            showOaksButton = new ToolStripButton();

            // This order sets the left-to-right layout, and the separator splits the operation
            // buttons from the filter buttons.
            Items.AddRange(new ToolStripItem[]{  
                toolStripButton1,
                toolStripButton2,
                toolStripButton3,
                toolStripSeparator1,
                showAllButton,
                showTrollsButton,
                showOaksButton});


            Location = new System.Drawing.Point(0, 0);
            Name = "toolStrip";
            Text = "toolStrip";

            // With an Image display style the Text values below are not drawn on the button face.
            toolStripButton1.DisplayStyle = ToolStripItemDisplayStyle.Image;
            toolStripButton1.Image = cylerix.Properties.Resources.new_1;
            // Magenta pixels in the bitmap are drawn as transparent.
            toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            toolStripButton1.Name = "toolStripButton1";
            toolStripButton1.Size = new System.Drawing.Size(23, 22);
            toolStripButton1.Text = "toolStripButton1";
            toolStripButton1.Click +=new EventHandler(toolStripButton1_Click);

            toolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            toolStripButton2.Image = cylerix.Properties.Resources.new_2;
            toolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta;
            toolStripButton2.Name = "toolStripButton2";
            toolStripButton2.Size = new System.Drawing.Size(23, 22);
            toolStripButton2.Text = "toolStripButton2";
            toolStripButton2.Click += new EventHandler(toolStripButton2_Click);

            toolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            toolStripButton3.Image = cylerix.Properties.Resources.new_4;
            toolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta;
            toolStripButton3.Name = "toolStripButton3";
            toolStripButton3.Size = new System.Drawing.Size(23, 22);
            toolStripButton3.Text = "toolStripButton3";
            toolStripButton3.Click += new EventHandler(toolStripButton3_Click);

            toolStripSeparator1.Name = "toolStripSeparator1";
            toolStripSeparator1.Size = new System.Drawing.Size(6, 25);

            // CheckOnClick is not set, so clicking never toggles a check mark by itself, and
            // setViewFilterClick manages all three marks.
            showAllButton.Checked = true;
            showAllButton.CheckState = System.Windows.Forms.CheckState.Checked;
            showAllButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            showAllButton.Image = cylerix.Properties.Resources.new_7;
            showAllButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            showAllButton.Name = "showAllButton";
            showAllButton.Size = new System.Drawing.Size(23, 22);
            showAllButton.Text = "toolStripButton4";
            // All three filter buttons share this handler, which tells them apart by sender.
            showAllButton.Click +=new EventHandler(setViewFilterClick);

            showTrollsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            showTrollsButton.Image = cylerix.Properties.Resources.new_5;
            showTrollsButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            showTrollsButton.Name = "showTrollsButton";
            showTrollsButton.Size = new System.Drawing.Size(23, 22);
            showTrollsButton.Text = "toolStripButton5";
            showTrollsButton.Click += new EventHandler(setViewFilterClick);

            showOaksButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            showOaksButton.Image = cylerix.Properties.Resources.new_6;
            showOaksButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            showOaksButton.Name = "showOaksButton";
            showOaksButton.Size = new System.Drawing.Size(23, 22);
            showOaksButton.Text = "toolStripButton6";
            showOaksButton.Click += new EventHandler(setViewFilterClick);

            ResumeLayout();
            PerformLayout();
        }
        /// <summary>
        /// The button is passed on as sender, and nothing happens when no one subscribes.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            if (AddClicked != null)
            {
                AddClicked(sender, e);
            }
        }
        private void toolStripButton2_Click(object sender, EventArgs e)
        {
            if (DeleteClicked != null)
            {
                DeleteClicked(sender, e);
            }
        }
        private void toolStripButton3_Click(object sender, EventArgs e)
        {
            if (ModifyClicked != null)
            {
                ModifyClicked(sender, e);
            }
        }
        /// <summary>
        /// FilterClicked is raised before the check marks change, so subscribers still see the old
        /// selection. Clicking the button that is already checked raises the same filter again, and
        /// a sender that matches none of the three does nothing.
        /// </summary>
        private void setViewFilterClick(object sender, EventArgs e)
        {
            if (sender == showAllButton)
            {
                // For example, clicking showTrollsButton raises TrollsOnly and then leaves only
                // that button checked.
                if (FilterClicked != null) 
                    FilterClicked(sender, GeneralViewClasses.viewFilter.All);
                showAllButton.Checked = true;
                showTrollsButton.Checked = false;
                showOaksButton.Checked = false;
            }
            else if (sender == showTrollsButton)
            {
                if (FilterClicked != null)
                    FilterClicked(sender, GeneralViewClasses.viewFilter.TrollsOnly);
                showAllButton.Checked = false;
                showTrollsButton.Checked = true;
                showOaksButton.Checked = false;
            }
            else if (sender == showOaksButton)
            {
                if (FilterClicked != null)
                    FilterClicked(sender, GeneralViewClasses.viewFilter.OaksOnly);
                showAllButton.Checked = false;
                showTrollsButton.Checked = false;
                showOaksButton.Checked = true;
            }
        }
    }
}
