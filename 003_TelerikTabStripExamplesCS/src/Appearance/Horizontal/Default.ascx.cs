/*
 * Lets the user pick a skin for the horizontal tab strip from a radio list built out of the skin
 * folders. On the first request, Page_Load lists the subfolders of the strip's skins path and
 * binds them to the list. It then selects the item for the strip's current skin. A selection
 * change sets the strip's Skin. PreRender then adds a thumbnail image to every item's text.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Collections;

using Telerik.QuickStart;

namespace Telerik.TabStripExamplesCS.Appearance.Horizontal
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.RadioButtonList RadioButtonList1;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;
		
		private void Page_Load(object sender, System.EventArgs e)
		{
			// The list is built only on the first request; on a postback its items are expected to
			// come back from view state.
			if (!Page.IsPostBack)
			{
				string skinsRootPath = Server.MapPath( RadTabStrip1.SkinsPath );
				DirectoryInfo dir = new DirectoryInfo( skinsRootPath );
				ArrayList subDirs = new ArrayList();

				// Skips any folder whose name starts with "vertical" in any letter case, such as
				// "VerticalSimple", and also the "DifferentTabs" folder.
				foreach (				System.IO.DirectoryInfo sub in dir.GetDirectories() )
					if ( !sub.Name.ToLower().StartsWith("vertical") && sub.Name != "DifferentTabs" )
						subDirs.Add( sub );


				RadioButtonList1.DataSource = subDirs;
				RadioButtonList1.DataBind();
				
				// The strip's configured Skin must match one of the listed folders, or FindByValue
				// returns null.
				ListItem currentSkin = RadioButtonList1.Items.FindByValue( RadTabStrip1.Skin );
				currentSkin.Selected = true;
			}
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
			this.RadioButtonList1.SelectedIndexChanged += new System.EventHandler(this.RadioButtonList1_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);
			this.PreRender+=new EventHandler(DefaultCS_PreRender);
		}
		#endregion

		private void RadioButtonList1_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			RadTabStrip1.Skin = RadioButtonList1.Items[ RadioButtonList1.SelectedIndex ].Value;
		}

		private void DefaultCS_PreRender(object sender, EventArgs e)
		{
			// Runs on every request, after the change handler, so the thumbnails appear even after
			// a postback. The value "Outlook", for example, becomes an image from
			// thumbnails/Outlook.gif followed by the word Outlook; clicking the image passes the
			// click on to its parent element.
			foreach( ListItem item in RadioButtonList1.Items )
				item.Text = string.Format("<img src='thumbnails/{0}.gif' alt='' onclick='this.parentNode.click();'/> {0}", item.Value);
		}

	}
}
