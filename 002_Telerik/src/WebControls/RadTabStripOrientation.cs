using System;

namespace Telerik.WebControls
{
	#region Enum RadTabStripOrientation

	/// <summary>
	/// Specifies the orientation of RadTabStrip control
	/// </summary>
	public enum RadTabStripOrientation
	{
		/// <summary>
		/// Specifies the top-to-down (or similarly left to right) orientation of the RadTabStrip control
		/// </summary>
		HorizontalTopToBottom = 0,
		/// <summary>
		/// Specifies the bottom-to-top (or similarly right to left) orientation of the RadTabStrip control
		/// </summary>
		HorizontalBottomToTop = 1,
		/// <summary>
		/// Specifies the vertical left to right orientation of the RadTabStrip Control
		/// </summary>
		VerticalLeftToRight = 16,
		/// <summary>
		/// Specifices the vertical right to left orientation of the RadTabStrip control
		/// </summary>
		VerticalRightToLeft = 17
	}
	#endregion
}
