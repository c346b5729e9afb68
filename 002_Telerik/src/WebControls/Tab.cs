using System;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Telerik.WebControls
{
	/// <summary>
	/// Specifies the delegate with TabStrip event.
	/// </summary>
	public delegate void TabStripEventHandler(object sender, TabStripEventArgs e);

	public class TabStripEventArgs : EventArgs
	{
		public TabStripEventArgs(Tab tab)
		{
			Tab = tab;
		}

		public Tab Tab { get; private set; }
	}

	/// <summary>
	/// A tab of the strip; its own Tabs form the row shown under it while it is selected.
	/// </summary>
	[ParseChildren(true)]
	public class Tab : ITabContainer
	{
		private TabCollection _tabs;

		public Tab()
		{
			Text = "";
			NavigateUrl = "";
			Enabled = true;
			SelectedIndex = -1;
		}

		public Tab(string text) : this()
		{
			Text = text;
		}

		public string Text { get; set; }

		public string NavigateUrl { get; set; }

		public bool Enabled { get; set; }

		public Unit Width { get; set; }

		/// <summary>
		/// The strip or the tab whose Tabs hold this tab.
		/// </summary>
		public ITabContainer Owner { get; internal set; }

		[PersistenceMode(PersistenceMode.InnerProperty)]
		public TabCollection Tabs
		{
			get
			{
				if (_tabs == null)
					_tabs = new TabCollection(this);
				return _tabs;
			}
		}

		public int SelectedIndex { get; set; }

		public Tab SelectedTab
		{
			get { return Tabs.ItemOrNull(SelectedIndex); }
		}

		/// <summary>
		/// Selects this tab in its owner's row, and so on up to the strip.
		/// </summary>
		public void SelectParents()
		{
			Owner.SelectedIndex = Owner.Tabs.IndexOf(this);
			Tab parent = Owner as Tab;
			if (parent != null)
				parent.SelectParents();
		}
	}
}
