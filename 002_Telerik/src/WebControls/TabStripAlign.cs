namespace Telerik.WebControls
{
	/// <summary>
	/// Specifices the alignment of tabs in the TabStrip control
	/// </summary>
	public enum TabStripAlign
	{
		/// <summary>
		///	Specifies that the tabs are aligned to the left side of the TabStrip control
		/// </summary>
		Left,
		/// <summary>
		///	Specifies that the tabs are aligned in the center of the TabStrip control
		/// </summary>
		Center,
		/// <summary>
		///	Specifies that the tabs are aligned to the right side of the TabStrip control
		/// </summary>
		Right,
		/// <summary>
		///	Specifies that the tabs are evenly spread in the entire TabStrip control
		/// </summary>
		Justify
	}
}
