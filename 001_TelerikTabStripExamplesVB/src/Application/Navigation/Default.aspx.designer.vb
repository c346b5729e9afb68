Namespace Application.Navigation
	Partial Public Class DefaultVB

		'''<summary>
		'''PageContent control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected PageContent As Global.System.Web.UI.WebControls.Label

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
