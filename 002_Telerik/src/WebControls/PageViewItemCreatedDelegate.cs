/*
 * Declares a callback signature that receives a page view and its index.
 */
namespace Telerik.WebControls
{
	public delegate void PageViewItemCreatedDelegate(PageView view, int viewIndex);
}
