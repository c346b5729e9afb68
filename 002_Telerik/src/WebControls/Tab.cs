namespace Telerik.WebControls
{
	/// <summary>
	/// Specifies the delegate with TabStrip event.
	/// </summary>
	public delegate void TabStripEventHandler(object sender, TabStripEventArgs e);
}
