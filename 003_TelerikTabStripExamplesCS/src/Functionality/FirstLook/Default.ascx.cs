using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using Telerik.QuickStart;

namespace Telerik.TabStripExamplesCS.Functionality.FirstLook
{
	/// <summary>
	/// All tabs and page views are declared in markup; the code-behind adds no behaviour.
	/// </summary>
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected Telerik.WebControls.PageView Page1;
		protected Telerik.WebControls.RadMultiPage RadMultiPage1;
		protected Telerik.WebControls.PageView Pageview1;
		protected Telerik.WebControls.PageView Pageview2;
		protected Telerik.WebControls.PageView Pageview3;
		protected Telerik.WebControls.PageView Pageview4;
		protected Telerik.WebControls.PageView Pageview5;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;
		protected Telerik.WebControls.PageView Pageview6;

		private void Page_Load(object sender, System.EventArgs e)
		{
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
