namespace Telerik.TabStripExamplesCS.Programming.ServerSideAPI
{
	using System;
	using Telerik.WebControls;

	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;
		
		private void Page_Load(object sender, System.EventArgs e)
		{
			// Built on first load only; later postbacks restore the tree from saved state.
			if (!this.Page.IsPostBack)
			{
				for (int i = 0; i < 4; i++)
				{
					// Root tabs are numbered from 1, giving "Tab 1" to "Tab 4".
					Tab tab = CreateRootTab(i + 1);
					CreateChildren(tab);
				}
				RadTabStrip1.SelectedIndex = 0;
			}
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
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion

		/// <summary>
		/// The tab joins the strip before its children are added.
		/// </summary>
		private Tab CreateRootTab(int index)
		{
			Tab tab = new Tab();
			tab.Text = String.Format("Tab {0}", index);
			RadTabStrip1.Tabs.Add(tab);
			return tab;
		}

		/// <summary>
		/// Child names take the parent's text as prefix and count from 0, for example "Tab 2.0" to
		/// "Tab 2.3".
		/// </summary>
		private void CreateChildren(Tab parent)
		{
			for (int i = 0; i < 4; i++)
			{
				Tab tab = new Tab();
				tab.Text = String.Format("{0}.{1}", parent.Text, i);
				parent.Tabs.Add(tab);
			}
		}
	}
}
