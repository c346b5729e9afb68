namespace Telerik.TabStripExamplesCS.Programming.FlatBinding
{
	using System;
	using System.Data;
	using System.Data.OleDb;
	using Telerik.WebControls;

	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.Label Label1;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;

		private void Page_Load(object sender, System.EventArgs e)
		{
			// Read once; later postbacks keep the bound tabs from saved state, not from the
			// database.
			if (!this.Page.IsPostBack)
			{
				OleDbDataAdapter da = new OleDbDataAdapter("SELECT * FROM Links", 
					"Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Server.MapPath(@"~/TabStrip/Data/data.mdb"));
				DataSet ds = new DataSet();
				// Fill opens and closes the connection itself.
				da.Fill(ds);

				// The whole DataSet is given to the strip; how columns map to tabs is set on the
				// strip.
				RadTabStrip1.DataSource = ds;
				RadTabStrip1.DataBind();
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
	}
}
