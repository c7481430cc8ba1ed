/*
 * Contract for a view that reacts to add, delete and modify clicks and keeps its current filter.
 */
using System;

namespace cylerix
{
    public interface IGeneralView
    {
        void AddClick(object sender, EventArgs e);
        void DeleteClick(object sender, EventArgs e);
        void ModifyClick(object sender, EventArgs e);
        GeneralViewClasses.viewFilter viewFilter { get; set; }
    }
}
