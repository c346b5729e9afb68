using System.Web.UI;

namespace Telerik.WebControls
{
    public class PageViewCollection : System.Collections.CollectionBase
    {
        public PageViewCollection(RadMultiPage multiPage)
        {
            _multiPage = multiPage;
        }

        private RadMultiPage _multiPage;

        public void Add(PageView item)
        {
            List.Add(item);
            _multiPage.Controls.Add(item);
            // Refresh the shown page after every change so it reflects the new count.
            _multiPage.ApplyRenderSelectedPage();
        }

        public void Remove(PageView item)
        {
            List.Remove(item);
            _multiPage.Controls.Remove(item);
            _multiPage.ApplyRenderSelectedPage();
        }

        public void RemoveAt(int i)
        {
            // List and Controls are removed by the same index, so both must hold the pages in one
            // order with no other child controls.
            List.RemoveAt(i);
            _multiPage.Controls.RemoveAt(i);
            _multiPage.ApplyRenderSelectedPage();
        }

        /// <summary>
        /// Returns the PageView at the specified index in the collection.
        /// </summary>
        /// <param name="index">Index of the PageView.</param>
        /// <returns>PageView instance.</returns>
        public PageView this[int index]
        {
            get { return (PageView)List[index]; }
        }

        /// <summary>
        /// Return the index of the specified PageView in the PageViews collection.
        /// </summary>
        /// <param name="page">PageView instance.</param>
        public int IndexOf(PageView page)
        {
            return List.IndexOf(page);
        }

        /// <summary>
        /// Clears all the controls of the MultiPage.
        /// </summary>
        protected override void OnClear()
        {
            base.OnClear();
            // Clear empties the list but not the child controls, so this keeps both in step; no
            // page refresh follows.
            _multiPage.Controls.Clear();
        }
    }
}
