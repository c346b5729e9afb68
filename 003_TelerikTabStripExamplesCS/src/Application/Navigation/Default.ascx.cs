using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using Telerik.QuickStart;


namespace Telerik.TabStripExamplesCS.Application.Navigation
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.Label PageContent;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;

		private void Page_Load(object sender, System.EventArgs e)
		{
			// The tab whose URL matches the requested path and query is selected together with its
			// parent tabs, so a nested link keeps its whole path highlighted.
			Tab t = RadTabStrip1.FindTabByUrl(Request.Url.PathAndQuery);
			if (t != null)
				t.SelectParents();

			// With no "page" query value the content shows "home".
			string pageName;
		if (Request.QueryString["page"] == null)
			pageName = "home";
		else
			pageName = Request.QueryString["page"];

			// The query value is HTML-encoded before it is written into the label.
			PageContent.Text = string.Format("This is the {0} page", Server.HtmlEncode(pageName));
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
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion

	}
}
