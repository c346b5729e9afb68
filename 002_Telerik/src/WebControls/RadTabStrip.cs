/*
 * Renders a tree of tabs as one list per row and keeps that tree across postbacks. Tabs come from
 * markup, from code or from DataBind, which turns DataSource items into tabs and can nest them by
 * ID and parent ID. Containers numbers the strip and then all tabs depth first, and that one
 * number ties together the rendered rows and tabs, the comma-separated selections in the hidden
 * field and the argument of a click postback, so rendering and postback handling must walk the
 * tree the same way. SaveViewState writes the whole tree with each row's selection, LoadViewState
 * rebuilds it, and LoadPostData then applies the browser's selections and passes the root
 * selection on to the linked RadMultiPage.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

[assembly: WebResource("Telerik.WebControls.RadTabStrip.js", "text/javascript")]
[assembly: WebResource("Telerik.WebControls.RadTabStrip.css", "text/css")]

namespace Telerik.WebControls
{
	/// <summary>
	/// A strip of tab rows: the root row, and under each selected tab the row of its own tabs. The
	/// tab tree, the selection and the settings are kept in view state; the selection made in the
	/// browser comes back in a hidden field named after the strip.
	/// </summary>
	[ParseChildren(true), PersistChildren(false)]
	public class RadTabStrip : WebControl, ITabContainer, IPostBackDataHandler, IPostBackEventHandler
	{
		/// <summary>
		/// Created on first read of Tabs with the strip as owner, so each tab added to the root row
		/// gets the strip as its Owner.
		/// </summary>
		private TabCollection _tabs;

		public RadTabStrip() : base(HtmlTextWriterTag.Div)
		{
			// The property's default would be 0, which selects the first root tab; -1 means no tab
			// is selected until view state or post data sets one.
			SelectedIndex = -1;
		}

		/// <summary>
		/// Raised only from RaisePostBackEvent, after validation when CausesValidation is set.
		/// </summary>
		public event TabStripEventHandler TabClick;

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

		/// <summary>
		/// Not kept in ViewState itself; SaveTabs and LoadTabs carry it as element 0 of the root
		/// state.
		/// </summary>
		public int SelectedIndex { get; set; }

		public Tab SelectedTab
		{
			// ItemOrNull turns -1, or any index past the end, into null instead of throwing.
			get { return Tabs.ItemOrNull(SelectedIndex); }
		}

		/// <summary>
		/// The selected tab of the deepest row that has one, following the selection down.
		/// </summary>
		public Tab InnerMostSelectedTab
		{
			get
			{
				Tab tab = SelectedTab;
				// Example: with root tab B selected and B's row selecting its child C, this
				// returns C; it stops at the first tab whose own row has no selection.
				while (tab != null && tab.SelectedTab != null)
					tab = tab.SelectedTab;
				return tab;
			}
		}

		public string Skin
		{
			get { return (string)ViewState["Skin"] ?? "Default"; }
			set { ViewState["Skin"] = value; }
		}

		public string SkinsPath
		{
			get { return (string)ViewState["SkinsPath"] ?? "~/RadControls/" + Telerik.RadTabStripUtils.ControlHelper.ControlTitle + "/Skins"; }
			set { ViewState["SkinsPath"] = value; }
		}

		public TabStripAlign Align
		{
			get { return (TabStripAlign)(ViewState["Align"] ?? TabStripAlign.Left); }
			set { ViewState["Align"] = value; }
		}

		public RadTabStripOrientation Orientation
		{
			get { return (RadTabStripOrientation)(ViewState["Orientation"] ?? RadTabStripOrientation.HorizontalTopToBottom); }
			set { ViewState["Orientation"] = value; }
		}

		public ScrollButtonsPosition ScrollButtonsPosition
		{
			get { return (ScrollButtonsPosition)(ViewState["ScrollButtonsPosition"] ?? ScrollButtonsPosition.Right); }
			set { ViewState["ScrollButtonsPosition"] = value; }
		}

		public bool PerTabScrolling
		{
			get { return (bool)(ViewState["PerTabScrolling"] ?? false); }
			set { ViewState["PerTabScrolling"] = value; }
		}

		public string OnClientMouseOver
		{
			get { return (string)ViewState["OnClientMouseOver"] ?? ""; }
			set { ViewState["OnClientMouseOver"] = value; }
		}

		public string OnClientMouseOut
		{
			get { return (string)ViewState["OnClientMouseOut"] ?? ""; }
			set { ViewState["OnClientMouseOut"] = value; }
		}

		public string OnClientTabSelecting
		{
			get { return (string)ViewState["OnClientTabSelecting"] ?? ""; }
			set { ViewState["OnClientTabSelecting"] = value; }
		}

		public string OnClientTabSelected
		{
			get { return (string)ViewState["OnClientTabSelected"] ?? ""; }
			set { ViewState["OnClientTabSelected"] = value; }
		}

		public string OnClientTabUnSelected
		{
			get { return (string)ViewState["OnClientTabUnSelected"] ?? ""; }
			set { ViewState["OnClientTabUnSelected"] = value; }
		}

		/// <summary>
		/// Posts the page back when a tab is clicked in the browser, raising TabClick.
		/// </summary>
		public bool AutoPostBack
		{
			get { return (bool)(ViewState["AutoPostBack"] ?? false); }
			set { ViewState["AutoPostBack"] = value; }
		}

		public bool CausesValidation
		{
			get { return (bool)(ViewState["CausesValidation"] ?? false); }
			set { ViewState["CausesValidation"] = value; }
		}

		/// <summary>
		/// The RadMultiPage whose page view i is shown while root tab i is selected.
		/// </summary>
		public string MultiPageID
		{
			get { return (string)ViewState["MultiPageID"] ?? ""; }
			set { ViewState["MultiPageID"] = value; }
		}

		/// <summary>
		/// A DataSet (its first table), a DataTable or any list; read by DataBind.
		/// </summary>
		public object DataSource { get; set; }

		public string DataTextField
		{
			get { return (string)ViewState["DataTextField"] ?? ""; }
			set { ViewState["DataTextField"] = value; }
		}

		public string DataNavigateUrlField
		{
			get { return (string)ViewState["DataNavigateUrlField"] ?? ""; }
			set { ViewState["DataNavigateUrlField"] = value; }
		}

		/// <summary>
		/// With DataFieldParentID, nests each item under the item whose ID is its parent ID.
		/// </summary>
		public string DataFieldID
		{
			get { return (string)ViewState["DataFieldID"] ?? ""; }
			set { ViewState["DataFieldID"] = value; }
		}

		public string DataFieldParentID
		{
			get { return (string)ViewState["DataFieldParentID"] ?? ""; }
			set { ViewState["DataFieldParentID"] = value; }
		}

		/// <summary>
		/// Keeps the tabs already there when binding; otherwise binding replaces them.
		/// </summary>
		public bool AppendDataBoundItems
		{
			get { return (bool)(ViewState["AppendDataBoundItems"] ?? false); }
			set { ViewState["AppendDataBoundItems"] = value; }
		}

		/// <summary>
		/// The tab anywhere in the tree whose resolved NavigateUrl is the given path and query.
		/// </summary>
		public Tab FindTabByUrl(string url)
		{
			List<ITabContainer> containers = Containers();
			// Starts at 1 because index 0 is the strip itself, which is not a Tab; tabs with no
			// NavigateUrl are skipped and the first match in depth-first order wins.
			for (int i = 1; i < containers.Count; i++)
			{
				Tab tab = (Tab)containers[i];
				if (tab.NavigateUrl.Length > 0 && string.Equals(ResolveUrl(tab.NavigateUrl), url, StringComparison.OrdinalIgnoreCase))
					return tab;
			}
			return null;
		}

		/// <summary>
		/// The strip and then every tab, depth first; the index of a tab here is its number in the
		/// page and in the browser.
		/// </summary>
		private List<ITabContainer> Containers()
		{
			// The list is rebuilt on each call, so it always reflects the current tree.
			List<ITabContainer> containers = new List<ITabContainer>();
			AddContainers(this, containers);
			return containers;
		}

		private static void AddContainers(ITabContainer container, List<ITabContainer> containers)
		{
			// A container is added before its children, so a tab's number is always greater than
			// its parent's.
			containers.Add(container);
			foreach (Tab tab in container.Tabs)
				AddContainers(tab, containers);
		}

		protected override void OnDataBinding(EventArgs e)
		{
			base.OnDataBinding(e);
			// Without a DataSource the tabs stay as they are, even when AppendDataBoundItems is
			// false.
			if (DataSource == null)
				return;
			if (!AppendDataBoundItems)
				Tabs.Clear();

			// A DataSet binds only the default view of its first table; any other enumerable is
			// walked as it is.
			IEnumerable items = DataSource as IEnumerable;
			if (DataSource is DataSet)
				items = ((DataSet)DataSource).Tables[0].DefaultView;
			else if (DataSource is DataTable)
				items = ((DataTable)DataSource).DefaultView;

			// Two passes: every tab is built first so that an item may name a parent that comes
			// later in the data. With duplicate IDs, the later item replaces the earlier one as
			// the parent children are looked up against.
			Dictionary<string, Tab> tabsById = new Dictionary<string, Tab>();
			List<KeyValuePair<Tab, string>> tabsAndParentIds = new List<KeyValuePair<Tab, string>>();
			foreach (object item in items)
			{
				// Without DataTextField each item's ToString becomes the tab text.
				Tab tab = new Tab(DataTextField.Length > 0 ? Field(item, DataTextField) : item.ToString());
				if (DataNavigateUrlField.Length > 0)
					tab.NavigateUrl = Field(item, DataNavigateUrlField);
				if (DataFieldID.Length > 0)
					tabsById[Field(item, DataFieldID)] = tab;
				tabsAndParentIds.Add(new KeyValuePair<Tab, string>(tab, DataFieldParentID.Length > 0 ? Field(item, DataFieldParentID) : ""));
			}

			// Example from the Links data: Software has parent ID 2 but comes before Products (ID
			// 2); by this pass Products exists, so Software lands under it. Children keep the
			// order of the data within their parent.
			foreach (KeyValuePair<Tab, string> tabAndParentId in tabsAndParentIds)
			{
				Tab parent;
				// An item whose parent ID matches no item's ID, such as a null parent that Field
				// turns into an empty string, goes to the root row.
				if (tabsById.TryGetValue(tabAndParentId.Value, out parent))
					parent.Tabs.Add(tabAndParentId.Key);
				else
					Tabs.Add(tabAndParentId.Key);
			}
		}

		private static string Field(object item, string field)
		{
			// GetPropertyValue reads the named property, which for a DataRowView is the column of
			// that name; Convert.ToString turns null and DBNull into an empty string.
			return Convert.ToString(DataBinder.GetPropertyValue(item, field));
		}

		protected override object SaveViewState()
		{
			// The second half holds the whole tab tree, so tabs added by code or binding come back
			// on postback without being created again.
			return new Pair(base.SaveViewState(), SaveTabs(this));
		}

		protected override void LoadViewState(object savedState)
		{
			Pair state = (Pair)savedState;
			base.LoadViewState(state.First);
			// LoadTabs clears the row first, so the saved tree replaces any tabs already built
			// from markup.
			LoadTabs(this, (object[])state.Second);
		}

		private static object[] SaveTabs(ITabContainer container)
		{
			// Layout per container: element 0 is its SelectedIndex, then one array per tab holding
			// text, URL, enabled, width as text, and that tab's own state in the same layout.
			// Example: root tabs A and B with B selected give [1, [A, url, enabled, width, [s]],
			// [B, ..., [s]]], where a tab with no children saves only its own selection s.
			object[] state = new object[container.Tabs.Count + 1];
			state[0] = container.SelectedIndex;
			for (int i = 0; i < container.Tabs.Count; i++)
			{
				Tab tab = container.Tabs[i];
				// Width goes in as text and is read back with Unit.Parse.
				state[i + 1] = new object[] { tab.Text, tab.NavigateUrl, tab.Enabled, tab.Width.ToString(), SaveTabs(tab) };
			}
			return state;
		}

		private static void LoadTabs(ITabContainer container, object[] state)
		{
			// Clear resets the container's SelectedIndex to -1, so the saved selection can only be
			// set after it.
			container.Tabs.Clear();
			for (int i = 1; i < state.Length; i++)
			{
				object[] tabState = (object[])state[i];
				Tab tab = new Tab((string)tabState[0]);
				tab.NavigateUrl = (string)tabState[1];
				tab.Enabled = (bool)tabState[2];
				tab.Width = Unit.Parse((string)tabState[3]);
				container.Tabs.Add(tab);
				LoadTabs(tab, (object[])tabState[4]);
			}
			// Set last; adding tabs leaves SelectedIndex alone, so the value saved here is the one
			// that stays.
			container.SelectedIndex = (int)state[0];
		}

		/// <summary>
		/// Takes the selection of every row, as the browser left it.
		/// </summary>
		bool IPostBackDataHandler.LoadPostData(string postDataKey, NameValueCollection postCollection)
		{
			// The field holds one selected index per container, in Containers order.
			string[] selected = postCollection[postDataKey].Split(',');
			List<ITabContainer> containers = Containers();
			// Example: root tabs A and B, B with children C and D, give containers strip, A, B, C,
			// D; "1,-1,0,-1,-1" selects B in the root row and C in B's row. A count that differs
			// from the current tree leaves every selection as view state had it.
			if (selected.Length == containers.Count)
			{
				for (int i = 0; i < selected.Length; i++)
					containers[i].SelectedIndex = int.Parse(selected[i]);
			}
			// The multipage follows only the root row's selection, even when the field count did
			// not match.
			RadMultiPage multiPage = MultiPage();
			if (multiPage != null)
				multiPage.SelectedIndex = SelectedIndex;
			// Returning false means RaisePostDataChangedEvent, which does nothing, is not called.
			return false;
		}

		void IPostBackDataHandler.RaisePostDataChangedEvent()
		{
		}

		/// <summary>
		/// The argument is the number of the clicked tab.
		/// </summary>
		void IPostBackEventHandler.RaisePostBackEvent(string eventArgument)
		{
			// Validation runs before TabClick so a handler can read Page.IsValid.
			if (CausesValidation)
				Page.Validate();
			if (TabClick != null)
				TabClick(this, new TabStripEventArgs((Tab)Containers()[int.Parse(eventArgument)]));
		}

		protected override void OnPreRender(EventArgs e)
		{
			base.OnPreRender(e);
			// The client script comes from the embedded resource declared at the top of the file.
			Page.ClientScript.RegisterClientScriptResource(typeof(RadTabStrip), "Telerik.WebControls.RadTabStrip.js");
			if (AutoPostBack)
				Page.ClientScript.GetPostBackEventReference(this, "");
		}

		protected override void AddAttributesToRender(HtmlTextWriter writer)
		{
			// With default settings the class list is "RadTabStrip RadTabStrip_Default
			// rtsHorizontalTopToBottom rtsAlignLeft".
			writer.AddAttribute(HtmlTextWriterAttribute.Class, string.Format("RadTabStrip RadTabStrip_{0} rts{1} rtsAlign{2}", Skin, Orientation, Align));
			base.AddAttributesToRender(writer);
		}

		protected override void Render(HtmlTextWriter writer)
		{
			// Both stylesheet links are written inside the control's own output: first the
			// built-in stylesheet from the embedded resource, then the skin's styles.css under
			// SkinsPath.
			writer.Write("<link rel=\"stylesheet\" type=\"text/css\" href=\"{0}\" />", Page.ClientScript.GetWebResourceUrl(typeof(RadTabStrip), "Telerik.WebControls.RadTabStrip.css"));
			writer.Write("<link rel=\"stylesheet\" type=\"text/css\" href=\"{0}\" />", ResolveUrl(SkinsPath + "/" + Skin + "/styles.css"));
			base.Render(writer);
			// Written after the markup so the client constructor can find the rendered elements;
			// the object is stored on window under the ClientID.
			writer.Write("<script type=\"text/javascript\">window[\"{0}\"] = new RadTabStrip(\"{0}\", {1});</script>", ClientID, ClientOptions());
		}

		/// <summary>
		/// One list a row, in the order of Containers: the root row, then each tab's row, shown
		/// only while that tab and all above it are selected, so the browser can switch rows. The
		/// root row sits between its scroll buttons, which the browser shows when it overflows.
		/// </summary>
		protected override void RenderContents(HtmlTextWriter writer)
		{
			const string previous = "<a class=\"rtsPrevious\" href=\"#\" style=\"display:none\">&lsaquo;</a>";
			const string next = "<a class=\"rtsNext\" href=\"#\" style=\"display:none\">&rsaquo;</a>";
			// k is the Containers number, written as data-k on each row and each tab so the
			// browser and the postback share one numbering; a container with no tabs gets no row
			// but keeps its number.
			List<ITabContainer> containers = Containers();
			for (int k = 0; k < containers.Count; k++)
			{
				ITabContainer container = containers[k];
				if (container.Tabs.Count == 0)
					continue;
				// Only the root row sits in the scroll area: Left puts both buttons before the
				// view, Middle one on each side, Right both after, and any other position none.
				if (k == 0)
				{
					writer.Write("<div class=\"rtsScroll\">");
					writer.Write(ScrollButtonsPosition == ScrollButtonsPosition.Left ? previous + next : ScrollButtonsPosition == ScrollButtonsPosition.Middle ? previous : "");
					writer.Write("<div class=\"rtsView\">");
				}
				// Every row is rendered, with hidden ones styled display:none, so the browser can
				// switch rows without a postback.
				writer.Write("<ul class=\"rtsRow\" data-k=\"{0}\"{1}>", k, IsShown(container) ? "" : " style=\"display:none\"");
				for (int i = 0; i < container.Tabs.Count; i++)
				{
					Tab tab = container.Tabs[i];
					// The tab text is written without encoding while the URL is attribute-encoded;
					// a tab with no URL links to "#".
					writer.Write("<li class=\"rtsTab{0}{1}\" data-k=\"{2}\"{3}><a href=\"{4}\">{5}</a></li>",
						i == container.SelectedIndex ? " rtsSelected" : "", tab.Enabled ? "" : " rtsDisabled", containers.IndexOf(tab),
						tab.Width.IsEmpty ? "" : " style=\"width:" + tab.Width + "\"",
						tab.NavigateUrl.Length > 0 ? HttpUtility.HtmlAttributeEncode(ResolveUrl(tab.NavigateUrl)) : "#", tab.Text);
				}
				writer.Write("</ul>");
				if (k == 0)
				{
					writer.Write("</div>");
					writer.Write(ScrollButtonsPosition == ScrollButtonsPosition.Right ? previous + next : ScrollButtonsPosition == ScrollButtonsPosition.Middle ? next : "");
					writer.Write("</div>");
				}
			}
			// The field is named by UniqueID so its value comes back to LoadPostData under this
			// control's key, in the same Containers order.
			string[] selected = containers.ConvertAll(container => container.SelectedIndex.ToString()).ToArray();
			writer.Write("<input type=\"hidden\" id=\"{0}_Selected\" name=\"{1}\" value=\"{2}\" />", ClientID, UniqueID, string.Join(",", selected));
		}

		private static bool IsShown(ITabContainer container)
		{
			Tab tab = container as Tab;
			// A tab's row is shown only while the tab is selected in its owner's row and that
			// owner's row is shown as well, up to the strip, whose row is always shown.
			return tab == null || (tab.Owner.SelectedIndex == tab.Owner.Tabs.IndexOf(tab) && IsShown(tab.Owner));
		}

		private RadMultiPage MultiPage()
		{
			// Looked up in the strip's naming container, so the multipage must sit in the same
			// one; a control of another type gives null.
			return MultiPageID.Length > 0 ? NamingContainer.FindControl(MultiPageID) as RadMultiPage : null;
		}

		private string ClientOptions()
		{
			// Page view IDs are listed in collection order, so page view i pairs with root tab i.
			List<string> pageViews = new List<string>();
			RadMultiPage multiPage = MultiPage();
			if (multiPage != null)
			{
				foreach (PageView view in multiPage.PageViews)
					pageViews.Add("\"" + view.ClientID + "\"");
			}
			// Builds a JavaScript object literal; the handler names are string-encoded, and the
			// doubled braces are literal braces for string.Format.
			return string.Format("{{uniqueId:\"{0}\",autoPostBack:{1},causesValidation:{2},perTabScrolling:{3},pageViews:[{4}],"
				+ "events:{{MouseOver:\"{5}\",MouseOut:\"{6}\",TabSelecting:\"{7}\",TabSelected:\"{8}\",TabUnSelected:\"{9}\"}}}}",
				UniqueID, AutoPostBack ? "true" : "false", CausesValidation ? "true" : "false", PerTabScrolling ? "true" : "false", string.Join(",", pageViews),
				HttpUtility.JavaScriptStringEncode(OnClientMouseOver), HttpUtility.JavaScriptStringEncode(OnClientMouseOut),
				HttpUtility.JavaScriptStringEncode(OnClientTabSelecting), HttpUtility.JavaScriptStringEncode(OnClientTabSelected),
				HttpUtility.JavaScriptStringEncode(OnClientTabUnSelected));
		}
	}
}
