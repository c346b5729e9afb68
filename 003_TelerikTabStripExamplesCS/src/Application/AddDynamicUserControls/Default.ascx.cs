using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using Telerik.QuickStart;//import the namespace of the Quick Start

namespace Telerik.TabStripExamplesCS.Application.AddDynamicUserControls
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected Telerik.WebControls.RadMultiPage RadMultiPage1;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;

		private void Page_Load(object sender, System.EventArgs e)
		{
			if (!IsPostBack)
			{
				AddTab("Corporate");
				AddTab("Personal");

				RadTabStrip1.SelectedIndex = 0;
				RadMultiPage1.SelectedIndex = 0;
			}
		}

		/// <summary>
		/// Adds a tab, its page view and the user control "uc_" + name + ".ascx"; tabs and page
		/// views stay in step by index.
		/// </summary>
		void AddTab(string name)
		{
			RadTabStrip1.Tabs.Add(new Tab(name));

			PageView pageView = new PageView();
			// Page view IDs follow their position, so the first two are "pv0" and "pv1"; this key
			// is also the ViewState key below.
			pageView.ID = "pv" + RadMultiPage1.PageViews.Count.ToString();
			RadMultiPage1.PageViews.Add(pageView);

			string ascx = "uc_" + name + ".ascx";
			Control c = LoadControl(ascx);
			// The control ID is the page view ID plus "uc", so postback state maps back to the
			// control rebuilt under the same ID.
			c.ID = pageView.ID + "uc";
			pageView.Controls.Add(c);

			//save the uc for each page view in the viewstate
			this.ViewState["pv" + (RadMultiPage1.PageViews.Count - 1).ToString()] = ascx;
		}

		#region Web Form Designer generated code
		override protected void OnInit(EventArgs e)
		{
			//
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			//
			InitializeComponent();
			base.OnInit(e);
		}
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{    
			this.RadMultiPage1.PageViewItemCreated += new PageViewItemCreatedDelegate(this.RadMultiPage1_PageViewItemCreated);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion

		/// <summary>
		/// Runs for each page view the multipage restores on postback; the control path saved in
		/// ViewState under "pv" plus the index is loaded again, since dynamic controls are not
		/// recreated on their own.
		/// </summary>
		private void RadMultiPage1_PageViewItemCreated(PageView view, int viewIndex)
		{
			//Restore the control on postaback from the ViewState
			Control c = LoadControl((string)ViewState["pv" + viewIndex.ToString()]);
			c.ID = view.ID + "uc";
			view.Controls.Add(c);
		}
	}
}
