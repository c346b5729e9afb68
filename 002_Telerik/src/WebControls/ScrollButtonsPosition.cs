/*
 * Defines three explicit placement values, numbered 0 to 2, for scroll buttons.
 */
namespace Telerik.WebControls
{
	public enum ScrollButtonsPosition
	{
		Left = 0,
		Middle = 1,
		Right = 2
	}
}
