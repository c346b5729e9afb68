namespace Telerik.WebControls
{
	/// <summary>
	/// What holds a row of tabs: the strip itself or a tab with child tabs.
	/// </summary>
	public interface ITabContainer
	{
		TabCollection Tabs { get; }

		/// <summary>
		/// Index of the selected tab in Tabs; -1 when none is selected.
		/// </summary>
		int SelectedIndex { get; set; }
	}
}
