/*
 * A context menu with three text buttons, labelled in Polish for add, delete and modify. Each
 * button's click is forwarded as AddClicked, DeleteClicked or ModifyClicked. The menu holds no
 * logic of its own. Handlers receive the clicked ToolStripButton as sender rather than the menu
 * itself. The buttons are built once in the constructor, and an event with no subscriber is
 * skipped.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace cylerix
{
    public class ViewContextMenu : ContextMenuStrip
    {
        public event ElementOperationClickDelegate AddClicked;
        public event ElementOperationClickDelegate DeleteClicked;
        public event ElementOperationClickDelegate ModifyClicked;

        private ToolStripButton toolStripButton1;
        private ToolStripButton toolStripButton2;
        private ToolStripButton toolStripButton3;
        public ViewContextMenu()
        {
            InitializeComponents();
        }
        private void InitializeComponents()
        {
            SuspendLayout();

            toolStripButton1 = new ToolStripButton();
            toolStripButton2 = new ToolStripButton();
            toolStripButton3 = new ToolStripButton();

            // The order of this array sets the top-to-bottom order of the menu items.
            Items.AddRange(new ToolStripItem[]{  
                toolStripButton1,
                toolStripButton2,
                toolStripButton3});

            toolStripButton1.Text = "Dodaj";
            toolStripButton2.Text = "Usuń";
            toolStripButton3.Text = "Modyfikuj";

            toolStripButton1.Click +=new EventHandler(toolStripButton1_Click);
            toolStripButton2.Click +=new EventHandler(toolStripButton2_Click);
            toolStripButton3.Click +=new EventHandler(toolStripButton3_Click);

            ResumeLayout();
            // Layout is suspended while the items are added and then run once with all three
            // buttons present.
            PerformLayout();
        }
        /// <summary>
        /// The sender passed on is the button, not this menu.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            if (AddClicked != null) 
                AddClicked(sender, e);
        }
        private void toolStripButton2_Click(object sender, EventArgs e)
        {
            if (DeleteClicked != null) 
                DeleteClicked(sender, e);
        }
        private void toolStripButton3_Click(object sender, EventArgs e)
        {
            if (ModifyClicked != null) 
                ModifyClicked(sender, e);
        }
    }
}
