/*
 * Lets checkboxes switch individual client-side events of RadTabStrip1 on and off. Each
 * CheckedChanged handler sets one OnClient property to the name of a script function when its box
 * is checked. When the box is cleared, the handler sets that property to an empty string. The page
 * does no work on load, so the strip only changes when a box changes.
 */
namespace Telerik.TabStripExamplesCS.Programming.ClientEvents
{
	using System;
	using System.ComponentModel;
	using System.Web;
	using System.Web.SessionState;
	using System.Web.UI;
	using System.Web.UI.WebControls;
	using System.Web.UI.HtmlControls;
	using Telerik.WebControls;

	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.CheckBox MouseOut;
		protected System.Web.UI.WebControls.CheckBox MouseOver;
		protected System.Web.UI.WebControls.CheckBox TabSelecting;
		protected System.Web.UI.WebControls.CheckBox TabSelected;
		protected System.Web.UI.WebControls.CheckBox TabUnSelected;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;

		private void Page_Load(object sender, System.EventArgs e)
		{
		}

		#region Web Form Designer generated code
		/// <summary>
		/// InitializeComponent runs before base.OnInit, so the checkbox and load handlers are wired
		/// before the base class initialises.
		/// </summary>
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
			this.MouseOut.CheckedChanged += new System.EventHandler(this.MouseOut_CheckedChanged);
			this.MouseOver.CheckedChanged += new System.EventHandler(this.MouseOver_CheckedChanged);
			this.TabSelecting.CheckedChanged += new System.EventHandler(this.TabSelecting_CheckedChanged);
			this.TabSelected.CheckedChanged += new System.EventHandler(this.TabSelected_CheckedChanged);
			this.TabUnSelected.CheckedChanged += new System.EventHandler(this.TabUnSelected_CheckedChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		/// <summary>
		/// Each handler follows the same pattern: MouseOut maps to OnClientMouseOut "OnMouseOut",
		/// MouseOver to "OnMouseOver", TabSelecting to "OnSelecting", TabSelected to "OnSelected",
		/// and TabUnSelected to "OnUnSelected".
		/// </summary>
		private void MouseOut_CheckedChanged(object sender, System.EventArgs e)
		{
			if (MouseOut.Checked)
				RadTabStrip1.OnClientMouseOut = "OnMouseOut";
			else
				RadTabStrip1.OnClientMouseOut = "";
		}

		private void MouseOver_CheckedChanged(object sender, System.EventArgs e)
		{
			if (MouseOver.Checked)
				RadTabStrip1.OnClientMouseOver = "OnMouseOver";
			else
				RadTabStrip1.OnClientMouseOver = "";
		}

		private void TabSelecting_CheckedChanged(object sender, System.EventArgs e)
		{
			if (TabSelecting.Checked)
				RadTabStrip1.OnClientTabSelecting = "OnSelecting";
			else
				RadTabStrip1.OnClientTabSelecting = "";
		}

		private void TabSelected_CheckedChanged(object sender, System.EventArgs e)
		{
			if (TabSelected.Checked)
				RadTabStrip1.OnClientTabSelected = "OnSelected";
			else
				RadTabStrip1.OnClientTabSelected = "";
		}

		private void TabUnSelected_CheckedChanged(object sender, System.EventArgs e)
		{
			if (TabUnSelected.Checked)
				RadTabStrip1.OnClientTabUnSelected = "OnUnSelected";
			else
				RadTabStrip1.OnClientTabUnSelected = "";
		}
	}
}
