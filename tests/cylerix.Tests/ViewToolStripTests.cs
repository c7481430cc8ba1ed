/*
 * Checks that ViewToolStrip and ViewContextMenu raise Add, Delete and Modify from their first
 * three items, with the clicked item as sender. Also checks the menu's entry texts. Checks that
 * the three filter buttons after those items raise their viewFilter and behave as a group in which
 * only one stays checked.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace cylerix
{
    public class ViewToolStripTests
    {
        /// <summary>
        /// Clicks the first three items and checks that each raised its own event, with itself as sender.
        /// </summary>
        private static void AssertEachOperationRaisesItsEvent(ToolStrip strip)
        {
            List<string> raised = new List<string>();
            // Each event is found by name on the runtime type, so one helper serves both classes.
            // Each handler records its event name and the sender's index.
            foreach (string name in new[] { "AddClicked", "DeleteClicked", "ModifyClicked" })
                strip.GetType().GetEvent(name).AddEventHandler(strip, new ElementOperationClickDelegate(
                    (sender, e) => raised.Add(name + " " + strip.Items.IndexOf((ToolStripItem)sender))));
            for (int i = 0; i < 3; i++) strip.Items[i].PerformClick();
            // Each item raised only its own event, in the order Add 0, Delete 1, Modify 2.
            Assert.Equal(new[] { "AddClicked 0", "DeleteClicked 1", "ModifyClicked 2" }, raised);
        }

        [Fact]
        public void ToolbarButtonsRaiseTheirOperations()
        {
            AssertEachOperationRaisesItsEvent(new ViewToolStrip());
        }

        [Fact]
        public void MenuEntriesRaiseTheirOperations()
        {
            ViewContextMenu menu = new ViewContextMenu();
            Assert.Equal(new[] { "Dodaj", "Usuń", "Modyfikuj" }, menu.Items.Cast<ToolStripItem>().Select(item => item.Text));
            AssertEachOperationRaisesItsEvent(menu);
        }

        [Fact]
        public void FilterButtonsRaiseTheirFilterAndKeepOnlyItChecked()
        {
            ViewToolStrip strip = new ViewToolStrip();
            List<GeneralViewClasses.viewFilter> filters = new List<GeneralViewClasses.viewFilter>();
            strip.FilterClicked += (sender, filter) => filters.Add(filter);
            // The filter buttons are the ToolStripButtons after the first three.
            ToolStripButton[] buttons = strip.Items.OfType<ToolStripButton>().Skip(3).ToArray();
            // Before any click, only the first filter is checked.
            Assert.Equal(new[] { true, false, false }, buttons.Select(button => button.Checked));
            // Clicking in the order 2, 1, 0 moves the check away each time and ends back on the
            // first button.
            foreach (int i in new[] { 2, 1, 0 })
            {
                buttons[i].PerformClick();
                // A button's position is its filter value, for example buttons[2] raises
                // (viewFilter)2.
                Assert.Equal((GeneralViewClasses.viewFilter)i, filters.Last());
                // Only the clicked button stays checked; for i = 1 the states are false, true,
                // false.
                Assert.Equal(Enumerable.Range(0, 3).Select(j => j == i), buttons.Select(button => button.Checked));
            }
        }
    }
}
