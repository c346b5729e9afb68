Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.WebControls
Imports Telerik.QuickStart

Namespace Application.DynamicControls
	Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		''' <summary>
		''' The cache is shared by all requests. The first read loads the whole Buildings table, and
		''' later reads reuse it until the cache drops it.
		''' </summary>
		Public ReadOnly Property SampleData() As DataTable
			Get
				' Here we retrieve data from cache if it was object. Otherwise, we load it from database.
				Dim table As DataTable = CType(Page.Cache("CachedSampleData"), DataTable)
				If (table Is Nothing) Then
					'Prepare Provider
					Dim da As New OleDbDataAdapter("SELECT * FROM Buildings", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Server.MapPath("~/TabStrip/Data/data.mdb"))

					'Prepare DataTable()
					table = New DataTable()
					' Fill opens and closes the connection itself when the connection is closed.
					da.Fill(table)

					'Adding data into cache
					Page.Cache("CachedSampleData") = table
				End If
				Return table
			End Get
		End Property

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			' Binding happens only on the first load. On postback, tabs and page views come back
			' from view state instead.
			If Not Page.IsPostBack Then
				'First of all we bind tab strip to SampleData DataSource.
				BindTabStrip()

				'Now most interesting part:
				'We can do databind of multipage but there is another way. We don't have to create new instance of PageView
				'everytime PageViewItemCreated is fired when user clicks tab (PageView isn't created). 
				'Instead, we can create all page views in Page_Load and add them into PageViews collection. RadMultiPage is
				'aware of telerik infrastructure and it'll take care for rendering appropriate page view according to the selected tab.
				BindMultiPage()
			End If
		End Sub

		' In this method we will create RadMultiPage by yourself.
		Private Sub BindMultiPage()
			' One page view is made per row, in row order, so page view i belongs to the tab bound
			' from row i.
			For i As Integer = 0 To SampleData.Rows.Count - 1
				Dim pageView As New PageView()

				' We cannot BindMultiPage() on every PostBack so we have to add control into PageView on every
				'PostBack as in ViewState will be saved something like this: 20=AspNet.WebControls.ReplaceableControl that 
				' ObjectSates holds.

				BuildPageViewContents(pageView, i)
				RadMultiPage1.PageViews.Add(pageView)

			Next i
		End Sub 'BindMultiPage

		Private Sub BuildPageViewContents(ByVal pageView As PageView, ByVal index As Integer)
			' The index must be below Rows.Count. A null Description makes the CType throw.
			Dim sampleDataRow As DataRow = SampleData.Rows(index)
			Dim sampleDataRowItemDescription As New LiteralControl(CType(sampleDataRow("Description"), String))
			pageView.Controls.Add(sampleDataRowItemDescription)
		End Sub

		' In this method will be tabs dynamically fill from DataSource by DataBinding them.
		Private Sub BindTabStrip()
			' We want add this tab to existing ones
			RadTabStrip1.AppendDataBoundItems = True
			' For DataBinding we need DataSource...
			RadTabStrip1.DataSource = SampleData
			' and DataField with text for items.
			RadTabStrip1.DataTextField = "Name"
			' Finally let's databind tabstrip.
			RadTabStrip1.DataBind()
		End Sub

#Region "Web Form Designer generated code"

		Protected Overrides Sub OnInit(ByVal e As EventArgs)
			'
			' CodeGen: This call is required by the ASP.NET Web Form Designer.
			'
			InitializeComponent()
			MyBase.OnInit(e)
		End Sub


		Private Sub InitializeComponent()

		End Sub

#End Region

		''' <summary>
		''' On postback the page views are recreated without their contents. This refills each one
		''' from the row with the same index.
		''' </summary>
		Private Sub RadMultiPage1_PageViewItemCreated(ByVal view As Telerik.WebControls.PageView, ByVal viewIndex As Integer) Handles RadMultiPage1.PageViewItemCreated
			BuildPageViewContents(view, viewIndex)
		End Sub

	End Class
End Namespace
