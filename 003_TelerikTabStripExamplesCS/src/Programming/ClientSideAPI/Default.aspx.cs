namespace Telerik.TabStripExamplesCS.Programming.ClientSideAPI
{
	using System;
	using Telerik.WebControls;

	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		/// <summary>
		/// Everything on this page runs in client script against this strip; the server only
		/// renders it.
		/// </summary>
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;
		
		/// <summary>
		/// Nothing is built here; the markup defines the tabs.
		/// </summary>
		private void Page_Load(object sender, System.EventArgs e)
		{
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
	}
}
