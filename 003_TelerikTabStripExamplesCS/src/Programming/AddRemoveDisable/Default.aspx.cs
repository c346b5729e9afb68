/*
 * Fills three tab strips with four root tabs each on the first request, then lets buttons change
 * them on postbacks. Button1 adds a child under the innermost selected tab of the first strip.
 * Button2 removes the innermost selected tab from the second strip. Button3 disables the innermost
 * selected tab in the third strip. Button4 and Button5 rebuild the second and third strips.
 * Postbacks skip the initial fill, so each handler works on the tabs the strips hold at that
 * point.
 */
namespace Telerik.TabStripExamplesCS.Programming.AddRemoveDisable
{
	using System;
	using System.Web.UI;
	using System.Web.UI.WebControls;
	using Telerik.WebControls;

	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.Button Button1;
		protected System.Web.UI.WebControls.Button Button2;
		protected System.Web.UI.WebControls.Button Button3;
		protected System.Web.UI.WebControls.Button Button4;
		protected Telerik.WebControls.RadTabStrip RadTabStrip2;
		protected Telerik.WebControls.RadTabStrip RadTabStrip3;
		protected System.Web.UI.WebControls.Button Button5;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;

		private void Page_Load(object sender, System.EventArgs e)
		{
			if (!this.Page.IsPostBack)
			{
				FillTabStrip(RadTabStrip1);
				FillTabStrip(RadTabStrip2);
				FillTabStrip(RadTabStrip3);
			}
		}

		/// <summary>
		/// Appends four tabs, "Root Level Tab 0" through "Root Level Tab 3", and selects the first;
		/// it never clears, so callers must empty the strip first to avoid duplicates.
		/// </summary>
		private void FillTabStrip(RadTabStrip tabStrip)
		{
			for (int i = 0; i < 4; i++)
			{
				Tab tab = new Tab();
				tab.Text = String.Format("Root Level Tab {0}", i);
				tabStrip.Tabs.Add(tab);
			}
			tabStrip.SelectedIndex = 0;
		}

		#region Web Form Designer generated code
		override protected void OnInit(EventArgs e)
		{
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			InitializeComponent();
			base.OnInit(e);
		}
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.Button1.Click += new System.EventHandler(this.Button1_Click);
			this.Button2.Click += new System.EventHandler(this.Button2_Click);
			this.Button4.Click += new System.EventHandler(this.Button4_Click);
			this.Button3.Click += new System.EventHandler(this.Button3_Click);
			this.Button5.Click += new System.EventHandler(this.Button5_Click);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		private void Button1_Click(object sender, System.EventArgs e)
		{
			// When no tab is selected this is null and the click changes nothing.
			Tab t = RadTabStrip1.InnerMostSelectedTab;
			if (t != null)
			{
				Tab newTab = new Tab();
				newTab.Width = Unit.Pixel(60);
				t.Tabs.Add(newTab);
				// The text is set after Add so the count includes the new tab: with two children
				// already, this one becomes "Child Tab 3".
				newTab.Text = String.Format("Child Tab {0}", t.Tabs.Count);
			}
		}

		private void Button2_Click(object sender, System.EventArgs e)
		{
			Tab t = RadTabStrip2.InnerMostSelectedTab;
			if (t != null)
			{
				// The owner is read before Remove, because the container of t must still be known
				// after t is detached; if any siblings remain, the first one is selected.
				ITabContainer parent = t.Owner;
				parent.Tabs.Remove(t);
				if (parent.Tabs.Count > 0)
					parent.SelectedIndex = 0;
			}
		}

		private void Button3_Click(object sender, System.EventArgs e)
		{
			Tab t = RadTabStrip3.InnerMostSelectedTab;
			if (t != null)
				t.Enabled = false;
		}

		private void Button4_Click(object sender, System.EventArgs e)
		{
			// Cleared first because FillTabStrip only appends.
			RadTabStrip2.Tabs.Clear();
			FillTabStrip(RadTabStrip2);
		}

		private void Button5_Click(object sender, System.EventArgs e)
		{
			RadTabStrip3.Tabs.Clear();
			FillTabStrip(RadTabStrip3);
		}
	}
}
