Imports Telerik.QuickStart
Imports Telerik.WebControls

Imports System.Data.OleDb
Namespace Programming.FlatBinding
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	Protected Label1 As System.Web.UI.WebControls.Label
	Protected RadTabStrip1 As RadTabStrip
#Region "Web Form Designer Generated Code"

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	Protected Overrides Sub OnInit(ByVal e As EventArgs)
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
		MyBase.OnInit(e)
	End Sub

#End Region

	Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Bound only on the first request; postbacks do not query the database again.
		If (Not Page.IsPostBack) Then
			' Loads the whole Links table; the database path is resolved from the application
			' root, so it does not depend on this page's folder.
			Dim tabsAdapter = New OleDbDataAdapter("SELECT * FROM Links", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Server.MapPath("~/TabStrip/Data/data.mdb"))
			Dim tabSource = New DataSet
			tabsAdapter.Fill(tabSource)

			RadTabStrip1.DataSource = tabSource
			RadTabStrip1.DataBind()
		End If
	End Sub

End Class
End Namespace
