/*
 * Runs a four-step wizard in which each page view, Page0 to Page3, holds one group of form fields
 * and a button. The groups are personal, education, professional and motivation. Each Next button
 * moves the tab strip and the multipage forward one step together. It also enables the tab it
 * lands on. Only the personal step first checks the page's validators. The validators and the
 * summary control are declared here, but their rules come from the markup.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using Telerik.QuickStart;

namespace Telerik.TabStripExamplesCS.Application.CvWizard
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.DropDownList listTitle;
		protected System.Web.UI.WebControls.TextBox textFirstName;
		protected System.Web.UI.WebControls.RequiredFieldValidator validatorFirstName;
		protected System.Web.UI.WebControls.TextBox textSecondName;
		protected System.Web.UI.WebControls.RequiredFieldValidator validatorSecondName;
		protected System.Web.UI.WebControls.TextBox textEmail;
		protected System.Web.UI.WebControls.RegularExpressionValidator validatorRegEmail;
		protected System.Web.UI.WebControls.TextBox textStreetAddress;
		protected System.Web.UI.WebControls.DropDownList listMonth;
		protected System.Web.UI.WebControls.DropDownList listDay;
		protected System.Web.UI.WebControls.DropDownList listYear;
		protected System.Web.UI.WebControls.RequiredFieldValidator Requiredfieldvalidator1;
		protected System.Web.UI.WebControls.RadioButtonList radioMartial;
		protected System.Web.UI.WebControls.CheckBox checkTerms;
		/// <summary>
		/// Collects the error messages of the page's validators into one place.
		/// </summary>
		protected System.Web.UI.WebControls.ValidationSummary valSummary;
		protected System.Web.UI.WebControls.DropDownList listEducationType;
		protected System.Web.UI.WebControls.TextBox textSchoolName;
		protected System.Web.UI.WebControls.TextBox textSchoolAddress;
		protected System.Web.UI.WebControls.DropDownList listGraduationYear;
		protected System.Web.UI.WebControls.ListBox listMajor;
		protected System.Web.UI.WebControls.ListBox listMinor;
		protected System.Web.UI.WebControls.TextBox textCompanyName;
		protected System.Web.UI.WebControls.TextBox textCompanyAddress;
		protected System.Web.UI.WebControls.TextBox textContactPerson;
		protected System.Web.UI.WebControls.TextBox textPosition;
		protected System.Web.UI.WebControls.DropDownList listStartDateMonth;
		protected System.Web.UI.WebControls.DropDownList listStartDateYear;
		protected System.Web.UI.WebControls.DropDownList listEndDateMonth;
		protected System.Web.UI.WebControls.DropDownList listEndDateYear;
		protected System.Web.UI.WebControls.TextBox textResponsibilities;
		protected System.Web.UI.WebControls.TextBox textProjects;
		protected Telerik.WebControls.RadMultiPage RadMultiPage1;
		protected System.Web.UI.WebControls.Button buttonNextPers;
		protected Telerik.WebControls.PageView Page0;
		protected System.Web.UI.WebControls.Button buttonNextEdu;
		protected Telerik.WebControls.PageView Page1;
		protected System.Web.UI.WebControls.Button buttonNextProf;
		protected Telerik.WebControls.PageView Page2;
		protected System.Web.UI.WebControls.Button buttonSubmit;
		protected Telerik.WebControls.PageView Page3;
		protected System.Web.UI.WebControls.TextBox editorMotivation;
		protected System.Web.UI.WebControls.Label labelTitle;
		protected System.Web.UI.WebControls.Label labelFirstName;
		protected System.Web.UI.WebControls.Label labelSecondName;
		protected System.Web.UI.WebControls.Label labelStreetAddress;
		protected System.Web.UI.WebControls.Label labelCountry;
		protected System.Web.UI.WebControls.Label labelEmail;
		protected System.Web.UI.WebControls.Label labelBirthday;
		protected System.Web.UI.WebControls.Label labelNationality;
		protected System.Web.UI.WebControls.Label labelMartial;
		protected System.Web.UI.WebControls.Label labelEducationType;
		protected System.Web.UI.WebControls.Label labelSchoolName;
		protected System.Web.UI.WebControls.Label labelSchoolAddress;
		protected System.Web.UI.WebControls.Label labelGraduationYear;
		protected System.Web.UI.WebControls.Label labelMajors;
		protected System.Web.UI.WebControls.Label labelMinors;
		protected System.Web.UI.WebControls.Label labelCompanyName;
		protected System.Web.UI.WebControls.Label labelCompanyAddress;
		protected System.Web.UI.WebControls.Label labelContactPerson;
		protected System.Web.UI.WebControls.Label labelPositionHeld;
		protected System.Web.UI.WebControls.Label labelStartDate;
		protected System.Web.UI.WebControls.Label labelEndDate;
		protected System.Web.UI.WebControls.Label labelResponsibilities;
		protected System.Web.UI.WebControls.Label labelProjects;
		protected System.Web.UI.WebControls.Label labelMotivation;
		protected Telerik.WebControls.RadTabStrip RadTabStrip1;
		
		private void Page_Load(object sender, System.EventArgs e)
		{
		}

		#region Web Form Designer generated code
		/// <summary>
		/// Handlers are attached here, before the Load and postback events are raised, so that
		/// Page_Load and the button clicks are reached on every request.
		/// </summary>
		override protected void OnInit(EventArgs e)
		{
			//
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			//
			InitializeComponent();
			// Raises the Init event for any other subscribers after the handlers are wired.
			base.OnInit(e);
		}
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{    
			this.buttonNextPers.Click += new System.EventHandler(this.buttonNextPers_Click);
			this.buttonNextEdu.Click += new System.EventHandler(this.buttonNextEdu_Click);
			this.buttonNextProf.Click += new System.EventHandler(this.buttonNextProf_Click);
			this.buttonSubmit.Click += new System.EventHandler(this.buttonSubmit_Click);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion

		/// <summary>
		/// Once the step is valid, moves to the next tab, enables it, then shows the matching page
		/// view. Tab index and page view index must stay equal, so both are moved by one together.
		/// </summary>
		private void buttonNextPers_Click(object sender, System.EventArgs e)
		{
			// For a button that causes validation, ASP.NET runs the validators before this
			// handler. An invalid personal step therefore stays on its current tab and page view.
			if (!Page.IsValid)
				return;
			// The index must be raised before the next line, so that SelectedTab already refers to
			// the newly reached tab.
			RadTabStrip1.SelectedIndex++;
			// Makes the tab just reached clickable.
			RadTabStrip1.SelectedTab.Enabled = true;
			RadMultiPage1.SelectedIndex++;
		}

		/// <summary>
		/// Moves from the education page view to the professional one in the same way as the
		/// personal step, but without reading Page.IsValid.
		/// </summary>
		private void buttonNextEdu_Click(object sender, System.EventArgs e)
		{
			RadTabStrip1.SelectedIndex++;
			RadTabStrip1.SelectedTab.Enabled = true;
			RadMultiPage1.SelectedIndex++;		
		}

		/// <summary>
		/// Moves from the professional page view to the last one, which holds the submit button.
		/// </summary>
		private void buttonNextProf_Click(object sender, System.EventArgs e)
		{
			RadTabStrip1.SelectedIndex++;
			RadTabStrip1.SelectedTab.Enabled = true;
			RadMultiPage1.SelectedIndex++;		
		}

		private void buttonSubmit_Click(object sender, System.EventArgs e)
		{
			
		}
	}
}
