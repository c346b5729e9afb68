Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Programming.XmlDefinition
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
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
		' Built only on the first request; postbacks do not reload the file.
		If (Not Page.IsPostBack) Then
			Dim xmlSource = New Xml.XmlDocument
			' A relative path, so the XML file is read from this page's own folder.
			xmlSource.Load(Server.MapPath("TabStrip.xml"))

			PopulateTabStripFromXml(RadTabStrip1, xmlSource)
			RadTabStrip1.SelectedIndex = 0
		End If
	End Sub
	Private Sub PopulateTabStripFromXml(ByVal tabStrip As RadTabStrip, ByVal source As Xml.XmlDocument)
		FillTabs(tabStrip.Tabs, source.DocumentElement)
	End Sub
	''' <summary>
	''' Recursive: each Tab element becomes a tab, and its own Tab children become that tab's
	''' sub-tabs, to any depth.
	''' </summary>
	Private Sub FillTabs(ByVal targetTabs As TabCollection, ByVal rootElement As Xml.XmlElement)
		For Each child As Xml.XmlNode In rootElement.ChildNodes
			' Text, comment and whitespace nodes are skipped, as are elements not named exactly
			' "Tab" along with everything under them.
			If child.NodeType = Xml.XmlNodeType.Element Then
				If child.Name = "Tab" Then
					Dim childTab = New Tab
					' Every Tab element must carry a Text attribute.
					childTab.Text = child.Attributes("Text").Value
					targetTabs.Add(childTab)

					FillTabs(childTab.Tabs, CType(child, Xml.XmlElement))
				End If
			End If
		Next
	End Sub
End Class
End Namespace
