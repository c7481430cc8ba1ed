/*
 * Declares the event delegate shapes used by the view controls, and the three-way filter value
 * that ViewToolStrip reports to subscribers in place of EventArgs.
 */
using System;

namespace cylerix
{
    public delegate void ElementOperationClickDelegate(object sender, EventArgs e);
    public delegate void FilterClickDelegate(object sender, GeneralViewClasses.viewFilter e);
    public delegate void EyeColorChangeDelegate(object sender, EventArgs e);

    public class GeneralViewClasses
    {
        public enum viewFilter { All, TrollsOnly, OaksOnly };

        public GeneralViewClasses()
        {

        }
    }
}
