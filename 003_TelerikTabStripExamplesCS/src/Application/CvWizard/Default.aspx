<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Application.CvWizard.DefaultCS" %>
<!DOCTYPE html>
<html>
<head><title>CV wizard</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" MultiPageID="RadMultiPage1" SelectedIndex="0">
			<Tabs>
				<radts:Tab Text="Personal" />
				<radts:Tab Text="Education" Enabled="false" />
				<radts:Tab Text="Professional" Enabled="false" />
				<radts:Tab Text="Motivation" Enabled="false" />
			</Tabs>
		</radts:RadTabStrip>
		<radts:RadMultiPage id="RadMultiPage1" runat="server" SelectedIndex="0">
			<radts:PageView id="Page0" runat="server">
				<p><asp:Label id="labelTitle" runat="server" Text="Title:" />
				<asp:DropDownList id="listTitle" runat="server"><asp:ListItem>Mr.</asp:ListItem><asp:ListItem>Ms.</asp:ListItem></asp:DropDownList></p>
				<p><asp:Label id="labelFirstName" runat="server" Text="First name:" /> <asp:TextBox id="textFirstName" runat="server" />
				<asp:RequiredFieldValidator id="validatorFirstName" runat="server" ControlToValidate="textFirstName" ValidationGroup="Personal" ErrorMessage="Enter your first name." Text="*" Display="Dynamic" /></p>
				<p><asp:Label id="labelSecondName" runat="server" Text="Second name:" /> <asp:TextBox id="textSecondName" runat="server" />
				<asp:RequiredFieldValidator id="validatorSecondName" runat="server" ControlToValidate="textSecondName" ValidationGroup="Personal" ErrorMessage="Enter your second name." Text="*" Display="Dynamic" /></p>
				<p><asp:Label id="labelEmail" runat="server" Text="E-mail:" /> <asp:TextBox id="textEmail" runat="server" />
				<asp:RequiredFieldValidator id="Requiredfieldvalidator1" runat="server" ControlToValidate="textEmail" ValidationGroup="Personal" ErrorMessage="Enter your e-mail address." Text="*" Display="Dynamic" />
				<asp:RegularExpressionValidator id="validatorRegEmail" runat="server" ControlToValidate="textEmail" ValidationGroup="Personal" ErrorMessage="Enter a valid e-mail address." Text="*" Display="Dynamic" ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" /></p>
				<p><asp:Label id="labelStreetAddress" runat="server" Text="Street address:" /> <asp:TextBox id="textStreetAddress" runat="server" /></p>
				<p><asp:Label id="labelBirthday" runat="server" Text="Birthday:" />
				<asp:DropDownList id="listMonth" runat="server">
					<asp:ListItem>Jan</asp:ListItem><asp:ListItem>Feb</asp:ListItem><asp:ListItem>Mar</asp:ListItem><asp:ListItem>Apr</asp:ListItem><asp:ListItem>May</asp:ListItem><asp:ListItem>Jun</asp:ListItem>
					<asp:ListItem>Jul</asp:ListItem><asp:ListItem>Aug</asp:ListItem><asp:ListItem>Sep</asp:ListItem><asp:ListItem>Oct</asp:ListItem><asp:ListItem>Nov</asp:ListItem><asp:ListItem>Dec</asp:ListItem>
				</asp:DropDownList>
				<asp:DropDownList id="listDay" runat="server">
					<asp:ListItem>1</asp:ListItem><asp:ListItem>2</asp:ListItem><asp:ListItem>3</asp:ListItem><asp:ListItem>4</asp:ListItem><asp:ListItem>5</asp:ListItem><asp:ListItem>6</asp:ListItem><asp:ListItem>7</asp:ListItem><asp:ListItem>8</asp:ListItem>
					<asp:ListItem>9</asp:ListItem><asp:ListItem>10</asp:ListItem><asp:ListItem>11</asp:ListItem><asp:ListItem>12</asp:ListItem><asp:ListItem>13</asp:ListItem><asp:ListItem>14</asp:ListItem><asp:ListItem>15</asp:ListItem><asp:ListItem>16</asp:ListItem>
					<asp:ListItem>17</asp:ListItem><asp:ListItem>18</asp:ListItem><asp:ListItem>19</asp:ListItem><asp:ListItem>20</asp:ListItem><asp:ListItem>21</asp:ListItem><asp:ListItem>22</asp:ListItem><asp:ListItem>23</asp:ListItem><asp:ListItem>24</asp:ListItem>
					<asp:ListItem>25</asp:ListItem><asp:ListItem>26</asp:ListItem><asp:ListItem>27</asp:ListItem><asp:ListItem>28</asp:ListItem><asp:ListItem>29</asp:ListItem><asp:ListItem>30</asp:ListItem><asp:ListItem>31</asp:ListItem>
				</asp:DropDownList>
				<asp:DropDownList id="listYear" runat="server">
					<asp:ListItem>1966</asp:ListItem><asp:ListItem>1967</asp:ListItem><asp:ListItem>1968</asp:ListItem><asp:ListItem>1969</asp:ListItem><asp:ListItem>1970</asp:ListItem><asp:ListItem>1971</asp:ListItem>
					<asp:ListItem>1972</asp:ListItem><asp:ListItem>1973</asp:ListItem><asp:ListItem>1974</asp:ListItem><asp:ListItem>1975</asp:ListItem><asp:ListItem>1976</asp:ListItem><asp:ListItem>1977</asp:ListItem>
					<asp:ListItem>1978</asp:ListItem><asp:ListItem>1979</asp:ListItem><asp:ListItem>1980</asp:ListItem><asp:ListItem>1981</asp:ListItem><asp:ListItem>1982</asp:ListItem><asp:ListItem>1983</asp:ListItem>
					<asp:ListItem>1984</asp:ListItem><asp:ListItem>1985</asp:ListItem><asp:ListItem>1986</asp:ListItem><asp:ListItem>1987</asp:ListItem><asp:ListItem>1988</asp:ListItem><asp:ListItem>1989</asp:ListItem>
					<asp:ListItem>1990</asp:ListItem>
				</asp:DropDownList></p>
				<p><asp:Label id="labelMartial" runat="server" Text="Marital status:" />
				<asp:RadioButtonList id="radioMartial" runat="server" RepeatLayout="Flow" RepeatDirection="Horizontal"><asp:ListItem>Single</asp:ListItem><asp:ListItem>Married</asp:ListItem></asp:RadioButtonList></p>
				<p><asp:CheckBox id="checkTerms" runat="server" Text="I agree that my data may be stored." /></p>
				<asp:Label id="labelCountry" runat="server" Visible="false" />
				<asp:Label id="labelNationality" runat="server" Visible="false" />
				<asp:ValidationSummary id="valSummary" runat="server" ValidationGroup="Personal" />
				<asp:Button id="buttonNextPers" runat="server" Text="Next" ValidationGroup="Personal" />
			</radts:PageView>
			<radts:PageView id="Page1" runat="server">
				<p><asp:Label id="labelEducationType" runat="server" Text="Education:" />
				<asp:DropDownList id="listEducationType" runat="server"><asp:ListItem>High school</asp:ListItem><asp:ListItem>College</asp:ListItem><asp:ListItem>University</asp:ListItem></asp:DropDownList></p>
				<p><asp:Label id="labelSchoolName" runat="server" Text="School name:" /> <asp:TextBox id="textSchoolName" runat="server" /></p>
				<p><asp:Label id="labelSchoolAddress" runat="server" Text="School address:" /> <asp:TextBox id="textSchoolAddress" runat="server" /></p>
				<p><asp:Label id="labelGraduationYear" runat="server" Text="Graduation year:" />
				<asp:DropDownList id="listGraduationYear" runat="server">
					<asp:ListItem>1996</asp:ListItem><asp:ListItem>1997</asp:ListItem><asp:ListItem>1998</asp:ListItem><asp:ListItem>1999</asp:ListItem><asp:ListItem>2000</asp:ListItem><asp:ListItem>2001</asp:ListItem>
					<asp:ListItem>2002</asp:ListItem><asp:ListItem>2003</asp:ListItem><asp:ListItem>2004</asp:ListItem><asp:ListItem>2005</asp:ListItem><asp:ListItem>2006</asp:ListItem><asp:ListItem>2007</asp:ListItem>
					<asp:ListItem>2008</asp:ListItem><asp:ListItem>2009</asp:ListItem><asp:ListItem>2010</asp:ListItem>
				</asp:DropDownList></p>
				<p><asp:Label id="labelMajors" runat="server" Text="Majors:" />
				<asp:ListBox id="listMajor" runat="server" SelectionMode="Multiple"><asp:ListItem>Mathematics</asp:ListItem><asp:ListItem>Physics</asp:ListItem><asp:ListItem>Economics</asp:ListItem><asp:ListItem>Languages</asp:ListItem></asp:ListBox>
				<asp:Label id="labelMinors" runat="server" Text="Minors:" />
				<asp:ListBox id="listMinor" runat="server" SelectionMode="Multiple"><asp:ListItem>Mathematics</asp:ListItem><asp:ListItem>Physics</asp:ListItem><asp:ListItem>Economics</asp:ListItem><asp:ListItem>Languages</asp:ListItem></asp:ListBox></p>
				<asp:Button id="buttonNextEdu" runat="server" Text="Next" />
			</radts:PageView>
			<radts:PageView id="Page2" runat="server">
				<p><asp:Label id="labelCompanyName" runat="server" Text="Company name:" /> <asp:TextBox id="textCompanyName" runat="server" /></p>
				<p><asp:Label id="labelCompanyAddress" runat="server" Text="Company address:" /> <asp:TextBox id="textCompanyAddress" runat="server" /></p>
				<p><asp:Label id="labelContactPerson" runat="server" Text="Contact person:" /> <asp:TextBox id="textContactPerson" runat="server" /></p>
				<p><asp:Label id="labelPositionHeld" runat="server" Text="Position held:" /> <asp:TextBox id="textPosition" runat="server" /></p>
				<p><asp:Label id="labelStartDate" runat="server" Text="Start date:" />
				<asp:DropDownList id="listStartDateMonth" runat="server">
					<asp:ListItem>Jan</asp:ListItem><asp:ListItem>Feb</asp:ListItem><asp:ListItem>Mar</asp:ListItem><asp:ListItem>Apr</asp:ListItem><asp:ListItem>May</asp:ListItem><asp:ListItem>Jun</asp:ListItem>
					<asp:ListItem>Jul</asp:ListItem><asp:ListItem>Aug</asp:ListItem><asp:ListItem>Sep</asp:ListItem><asp:ListItem>Oct</asp:ListItem><asp:ListItem>Nov</asp:ListItem><asp:ListItem>Dec</asp:ListItem>
				</asp:DropDownList>
				<asp:DropDownList id="listStartDateYear" runat="server">
					<asp:ListItem>1996</asp:ListItem><asp:ListItem>1997</asp:ListItem><asp:ListItem>1998</asp:ListItem><asp:ListItem>1999</asp:ListItem><asp:ListItem>2000</asp:ListItem><asp:ListItem>2001</asp:ListItem>
					<asp:ListItem>2002</asp:ListItem><asp:ListItem>2003</asp:ListItem><asp:ListItem>2004</asp:ListItem><asp:ListItem>2005</asp:ListItem><asp:ListItem>2006</asp:ListItem><asp:ListItem>2007</asp:ListItem>
					<asp:ListItem>2008</asp:ListItem><asp:ListItem>2009</asp:ListItem><asp:ListItem>2010</asp:ListItem>
				</asp:DropDownList></p>
				<p><asp:Label id="labelEndDate" runat="server" Text="End date:" />
				<asp:DropDownList id="listEndDateMonth" runat="server">
					<asp:ListItem>Jan</asp:ListItem><asp:ListItem>Feb</asp:ListItem><asp:ListItem>Mar</asp:ListItem><asp:ListItem>Apr</asp:ListItem><asp:ListItem>May</asp:ListItem><asp:ListItem>Jun</asp:ListItem>
					<asp:ListItem>Jul</asp:ListItem><asp:ListItem>Aug</asp:ListItem><asp:ListItem>Sep</asp:ListItem><asp:ListItem>Oct</asp:ListItem><asp:ListItem>Nov</asp:ListItem><asp:ListItem>Dec</asp:ListItem>
				</asp:DropDownList>
				<asp:DropDownList id="listEndDateYear" runat="server">
					<asp:ListItem>1996</asp:ListItem><asp:ListItem>1997</asp:ListItem><asp:ListItem>1998</asp:ListItem><asp:ListItem>1999</asp:ListItem><asp:ListItem>2000</asp:ListItem><asp:ListItem>2001</asp:ListItem>
					<asp:ListItem>2002</asp:ListItem><asp:ListItem>2003</asp:ListItem><asp:ListItem>2004</asp:ListItem><asp:ListItem>2005</asp:ListItem><asp:ListItem>2006</asp:ListItem><asp:ListItem>2007</asp:ListItem>
					<asp:ListItem>2008</asp:ListItem><asp:ListItem>2009</asp:ListItem><asp:ListItem>2010</asp:ListItem>
				</asp:DropDownList></p>
				<p><asp:Label id="labelResponsibilities" runat="server" Text="Responsibilities:" /> <asp:TextBox id="textResponsibilities" runat="server" TextMode="MultiLine" /></p>
				<p><asp:Label id="labelProjects" runat="server" Text="Projects:" /> <asp:TextBox id="textProjects" runat="server" TextMode="MultiLine" /></p>
				<asp:Button id="buttonNextProf" runat="server" Text="Next" />
			</radts:PageView>
			<radts:PageView id="Page3" runat="server">
				<p><asp:Label id="labelMotivation" runat="server" Text="Motivation:" /> <asp:TextBox id="editorMotivation" runat="server" TextMode="MultiLine" /></p>
				<asp:Button id="buttonSubmit" runat="server" Text="Submit" />
			</radts:PageView>
		</radts:RadMultiPage>
	</form>
</body>
</html>
