Namespace Functionality.Alignment
	Partial Public Class DefaultVB

		'''<summary>
		'''Radiobuttonlist1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents Radiobuttonlist1 As Global.System.Web.UI.WebControls.RadioButtonList

		'''<summary>
		'''Radiobuttonlist2 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents Radiobuttonlist2 As Global.System.Web.UI.WebControls.RadioButtonList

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
