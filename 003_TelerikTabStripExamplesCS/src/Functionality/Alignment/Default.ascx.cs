/*
 * Changes the tab strip's alignment and orientation from two radio lists. Each list's change
 * handler reads the text of the chosen item and sets the matching strip property. Text that no
 * case matches leaves the strip unchanged.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using Telerik.QuickStart;

namespace Telerik.TabStripExamplesCS.Functionality.Alignment
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.RadioButtonList Radiobuttonlist1;
		protected System.Web.UI.WebControls.RadioButtonList Radiobuttonlist2;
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
			this.Radiobuttonlist2.SelectedIndexChanged += new System.EventHandler(this.Radiobuttonlist2_SelectedIndexChanged);
			this.Radiobuttonlist1.SelectedIndexChanged += new System.EventHandler(this.Radiobuttonlist1_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion

		private void Radiobuttonlist2_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Matching is on the item's Text, not its Value, and is case-sensitive; for example,
			// "Center" sets TabStripAlign.Center.
			switch (Radiobuttonlist2.Items[Radiobuttonlist2.SelectedIndex].Text)
		{
			case ("Left"):
				RadTabStrip1.Align = TabStripAlign.Left;
				break;
			case ("Right"):
				RadTabStrip1.Align = TabStripAlign.Right;
				break;
			case ("Center"):
				RadTabStrip1.Align = TabStripAlign.Center;
				break;
			case ("Justify"):
				RadTabStrip1.Align = TabStripAlign.Justify;
				break;
		}
	}

	private void Radiobuttonlist1_SelectedIndexChanged(object sender, System.EventArgs e)
	{
		switch (Radiobuttonlist1.Items[Radiobuttonlist1.SelectedIndex].Text)
		{
			// Orientation and skin change together. Vertical uses VerticalLeftToRight with the
			// VerticalSimple skin, and Horizontal uses HorizontalTopToBottom with Outlook.
			case ("Vertical"):
				RadTabStrip1.Orientation = RadTabStripOrientation.VerticalLeftToRight;
				RadTabStrip1.Skin = "VerticalSimple";

				break;
			case ("Horizontal"):
				RadTabStrip1.Orientation = RadTabStripOrientation.HorizontalTopToBottom;
				RadTabStrip1.Skin = "Outlook";
				break;
		}
	}
	}
}
