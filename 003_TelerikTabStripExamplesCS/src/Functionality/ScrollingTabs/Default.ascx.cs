using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

using Telerik.WebControls;
using Telerik.QuickStart;

namespace Telerik.TabStripExamplesCS.Functionality.ScrollingTabs
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.DropDownList ButtonsPosition;
		protected System.Web.UI.WebControls.CheckBox PerTabScrollingCheckBox;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;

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
			this.ButtonsPosition.SelectedIndexChanged += new System.EventHandler(this.ButtonsPosition_SelectedIndexChanged);
			this.PerTabScrollingCheckBox.CheckedChanged += new System.EventHandler(this.PerTabScrollingCheckBox_CheckedChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		/// <summary>
		/// The dropdown index is cast directly to the enum, so the list items must keep the same
		/// order as the ScrollButtonsPosition values.
		/// </summary>
		private void ButtonsPosition_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			RadTabStrip1.ScrollButtonsPosition = (ScrollButtonsPosition)ButtonsPosition.SelectedIndex;
		}

		/// <summary>
		/// With per-tab scrolling on, each scroll step moves by one whole tab.
		/// </summary>
		private void PerTabScrollingCheckBox_CheckedChanged(object sender, System.EventArgs e)
		{
			RadTabStrip1.PerTabScrolling = PerTabScrollingCheckBox.Checked;
		}
	}
}
