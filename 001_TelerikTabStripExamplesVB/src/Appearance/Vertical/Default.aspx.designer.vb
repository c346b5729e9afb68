Namespace Appearance.Vertical
	Partial Public Class DefaultVB

		'''<summary>
		'''RadioButtonList1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents RadioButtonList1 As Global.System.Web.UI.WebControls.RadioButtonList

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
