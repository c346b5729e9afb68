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

namespace Telerik.WebControls
{
    /// <summary>
    /// Holds page views and shows the one at SelectedIndex; the others are rendered hidden so the
    /// browser can switch to them. Its Controls hold the page views only.
    /// </summary>
    [ParseChildren(false)]
    public class RadMultiPage : System.Web.UI.WebControls.WebControl
    {
        private PageViewCollection _pageViews;

        public RadMultiPage() : base(HtmlTextWriterTag.Div)
        {
            _pageViews = new PageViewCollection(this);
        }

        /// <summary>
        /// Raised on postback for each page view that code had added, once it is recreated with
        /// its ID, so the page can fill it again; the index counts from the first such view.
        /// </summary>
        public event PageViewItemCreatedDelegate PageViewItemCreated;

        public PageViewCollection PageViews
        {
            get { return _pageViews; }
        }

        public int SelectedIndex
        {
            get { return (int)(ViewState["SelectedIndex"] ?? -1); }
            set
            {
                ViewState["SelectedIndex"] = value;
                ApplyRenderSelectedPage();
            }
        }

        internal void ApplyRenderSelectedPage()
        {
            for (int i = 0; i < PageViews.Count; i++)
                PageViews[i].Shown = i == SelectedIndex;
        }

        protected override void AddParsedSubObject(object obj)
        {
            PageView view = obj as PageView;
            if (view != null)
            {
                view.Declared = true;
                PageViews.Add(view);
            }
        }

        protected override object SaveViewState()
        {
            System.Collections.ArrayList addedIds = new System.Collections.ArrayList();
            foreach (PageView view in PageViews)
            {
                if (!view.Declared)
                    addedIds.Add(view.ID);
            }
            return new Pair(base.SaveViewState(), addedIds.ToArray(typeof(string)));
        }

        protected override void LoadViewState(object savedState)
        {
            Pair state = (Pair)savedState;
            base.LoadViewState(state.First);
            string[] addedIds = (string[])state.Second;
            for (int i = 0; i < addedIds.Length; i++)
            {
                PageView view = new PageView();
                view.ID = addedIds[i];
                PageViews.Add(view);
                if (PageViewItemCreated != null)
                    PageViewItemCreated(view, i);
            }
            ApplyRenderSelectedPage();
        }
    }

    /// <summary>
    /// One page of a RadMultiPage; hidden while another page is selected.
    /// </summary>
    public class PageView : Control
    {
        internal bool Declared;
        internal bool Shown;

        protected override void Render(HtmlTextWriter writer)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID);
            if (!Shown)
                writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
            writer.RenderBeginTag(HtmlTextWriterTag.Div);
            // Without indentation: a multi-line text box writes its text after a new line, and
            // the indent would become part of the text.
            int indent = writer.Indent;
            writer.Indent = 0;
            RenderChildren(writer);
            writer.Indent = indent;
            writer.RenderEndTag();
        }
    }
}
