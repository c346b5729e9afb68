/*
 * Builds one tab and one page view for each row of a Buildings table. The rows are read through
 * OLE DB and kept in the ASP.NET cache. On the first request, the tab strip is data-bound to the
 * table's Name column and a page view is filled for each row. On postbacks, the multipage
 * recreates its views and asks for their contents through the PageViewItemCreated event.
 */
using System;
using System.Web;
using System.Web.UI.WebControls;
using Telerik.WebControls;
using System.Data.OleDb;
using System.Data;
using Telerik.QuickStart;

namespace Telerik.TabStripExamplesCS.Application.DynamicControls
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.Label PageContent;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;


		protected System.Web.UI.WebControls.Repeater BuildingSummary;
		protected Telerik.WebControls.PageView PageView1;
		protected Telerik.WebControls.RadMultiPage RadMultiPage1;


		public DataTable SampleData
		{
			get
			{
				// Reuses the table held in the cache under "CachedSampleData"; when it is absent
				// or was evicted, the database is queried again and the result is cached.
				DataTable table = (DataTable)Cache["CachedSampleData"];

				if (table == null)
				{
					OleDbDataAdapter adapter = new OleDbDataAdapter ("SELECT * FROM Buildings" , "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Server.MapPath("~/TabStrip/Data/data.mdb"));
					table = new DataTable();
					adapter.Fill(table);

					Cache["CachedSampleData"] = table;
				}

				return table;
			}
		}

		private void Page_Load(object sender, System.EventArgs e)
		{
			// Only the first request binds; later requests rebuild the page views through
			// RadMultiPage1_PageViewItemCreated.
			if (!IsPostBack)
			{
			
				BindTabStrip();
				BindMultiPage();
			}
		}


		private void BindMultiPage()
		{
			// Row i produces page view i, the same position as tab i, so each tab lines up with
			// the view showing its row.
			for (int index = 0; index < SampleData.Rows.Count; index++)
			{
				PageView pageView = new PageView();
				BuildPageViewContents(pageView, index);
				RadMultiPage1.PageViews.Add(pageView);
			}
		}


		private void BuildPageViewContents(PageView pageView, int index)
		{

			DataRow current = SampleData.Rows[index];
			// The Description column is shown as literal markup, and the cast expects a string
			// value.
			System.Web.UI.LiteralControl literalControl = new System.Web.UI.LiteralControl((string)current["Description"]);
			pageView.Controls.Add(literalControl);
		}


		private void BindTabStrip()
		{
			// Bound tabs are appended after any tabs already present instead of replacing them.
			RadTabStrip1.AppendDataBoundItems = true;
			RadTabStrip1.DataSource = SampleData;
			RadTabStrip1.DataTextField = "Name";
			RadTabStrip1.DataBind();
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

		private void RadMultiPage1_PageViewItemCreated(PageView view, int viewIndex)
		{
			// On a postback, the view at viewIndex gets the Description of the row with the same
			// index.
			BuildPageViewContents(view, viewIndex);
		}

	}
}
