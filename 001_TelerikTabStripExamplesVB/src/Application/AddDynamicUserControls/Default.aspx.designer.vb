Namespace Application.AddDynamicUserControls
	Partial Public Class DefaultVB

		'''<summary>
		'''RadTabStrip1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected RadTabStrip1 As Global.Telerik.WebControls.RadTabStrip

		'''<summary>
		'''RadMultiPage1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents RadMultiPage1 As Global.Telerik.WebControls.RadMultiPage
	End Class
End Namespace
