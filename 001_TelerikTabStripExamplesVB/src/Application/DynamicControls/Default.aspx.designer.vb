Namespace Application.DynamicControls
	Partial Public Class DefaultVB

		'''<summary>
		'''RadMultiPage1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected WithEvents RadMultiPage1 As Global.Telerik.WebControls.RadMultiPage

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

		'''<summary>
		'''BuildingSummary control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected BuildingSummary As Global.System.Web.UI.WebControls.Repeater

		'''<summary>
		'''PageView1 control.
		'''</summary>
		'''<remarks>
		'''Auto-generated field.
		'''To modify move field declaration from designer file to code-behind file.
		'''</remarks>
		Protected PageView1 As Global.Telerik.WebControls.PageView
	End Class
End Namespace
