Namespace Application.CvWizard
	Partial Public Class DefaultVB

		'''<summary>
		'''buttonNextProf control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents buttonNextProf As Global.System.Web.UI.WebControls.Button

		'''<summary>
		'''buttonSubmit control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents buttonSubmit As Global.System.Web.UI.WebControls.Button

		'''<summary>
		'''buttonNextEdu control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents buttonNextEdu As Global.System.Web.UI.WebControls.Button

		'''<summary>
		'''buttonNextPers control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents buttonNextPers As Global.System.Web.UI.WebControls.Button

		'''<summary>
		'''listTitle control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listTitle As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''textFirstName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textFirstName As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''validatorFirstName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected validatorFirstName As Global.System.Web.UI.WebControls.RequiredFieldValidator

		'''<summary>
		'''textSecondName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textSecondName As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''validatorSecondName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected validatorSecondName As Global.System.Web.UI.WebControls.RequiredFieldValidator

		'''<summary>
		'''textEmail control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textEmail As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''validatorRegEmail control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected validatorRegEmail As Global.System.Web.UI.WebControls.RegularExpressionValidator

		'''<summary>
		'''textStreetAddress control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textStreetAddress As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''listMonth control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listMonth As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''listDay control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listDay As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''listYear control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listYear As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''Requiredfieldvalidator1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected Requiredfieldvalidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

		'''<summary>
		'''radioMartial control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected radioMartial As Global.System.Web.UI.WebControls.RadioButtonList

		'''<summary>
		'''checkTerms control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected checkTerms As Global.System.Web.UI.WebControls.CheckBox

		'''<summary>
		'''valSummary control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected valSummary As Global.System.Web.UI.WebControls.ValidationSummary

		'''<summary>
		'''listEducationType control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listEducationType As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''textSchoolName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textSchoolName As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''textSchoolAddress control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textSchoolAddress As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''listGraduationYear control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listGraduationYear As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''listMajor control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listMajor As Global.System.Web.UI.WebControls.ListBox

		'''<summary>
		'''listMinor control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listMinor As Global.System.Web.UI.WebControls.ListBox

		'''<summary>
		'''textCompanyName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textCompanyName As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''textCompanyAddress control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textCompanyAddress As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''textContactPerson control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textContactPerson As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''textPosition control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textPosition As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''listStartDateMonth control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listStartDateMonth As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''listStartDateYear control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listStartDateYear As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''listEndDateMonth control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listEndDateMonth As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''listEndDateYear control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected listEndDateYear As Global.System.Web.UI.WebControls.DropDownList

		'''<summary>
		'''textResponsibilities control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textResponsibilities As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''textProjects control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected textProjects As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''RadMultiPage1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected RadMultiPage1 As Global.Telerik.WebControls.RadMultiPage

		'''<summary>
		'''Page0 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected Page0 As Global.Telerik.WebControls.PageView

		'''<summary>
		'''Page1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected Page1 As Global.Telerik.WebControls.PageView

		'''<summary>
		'''Page2 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected Page2 As Global.Telerik.WebControls.PageView

		'''<summary>
		'''Page3 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected Page3 As Global.Telerik.WebControls.PageView

		'''<summary>
		'''editorMotivation control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected editorMotivation As Global.System.Web.UI.WebControls.TextBox

		'''<summary>
		'''labelTitle control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelTitle As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelFirstName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelFirstName As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelSecondName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelSecondName As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelStreetAddress control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelStreetAddress As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelCountry control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelCountry As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelEmail control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelEmail As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelBirthday control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelBirthday As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelNationality control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelNationality As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelMartial control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelMartial As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelEducationType control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelEducationType As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelSchoolName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelSchoolName As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelSchoolAddress control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelSchoolAddress As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelGraduationYear control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelGraduationYear As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelMajors control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelMajors As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelMinors control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelMinors As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelCompanyName control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelCompanyName As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelCompanyAddress control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelCompanyAddress As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelContactPerson control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelContactPerson As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelPositionHeld control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelPositionHeld As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelStartDate control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelStartDate As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelEndDate control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelEndDate As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelResponsibilities control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelResponsibilities As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelProjects control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelProjects As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''labelMotivation control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected labelMotivation As Global.System.Web.UI.WebControls.Label

		'''<summary>
		'''RadTabStrip1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected RadTabStrip1 As Global.Telerik.WebControls.RadTabStrip
	End Class
End Namespace
