/*
 * Binds a RadTabStrip directly, outside any page, to a DataSet and a DataTable built in memory,
 * and compares the resulting tree as text: each tab's text and URL, with its children in brackets.
 */
using System;
using System.Data;
using System.Linq;
using Telerik.WebControls;
using Xunit;

namespace TabStripExamples.Tests
{
	/// <summary>
	/// What the binding pages hand the strip, with the settings of their markup: the Links table
	/// of a DataSet, flat and nested, and the Buildings table after a declared tab.
	/// </summary>
	public class BindingRules
	{
		private static string Tree(ITabContainer container)
		{
			return string.Join(",", container.Tabs.Cast<Tab>().Select(tab => tab.Text + " " + tab.NavigateUrl + (tab.Tabs.Count > 0 ? "[" + Tree(tab) + "]" : "")));
		}

		[Fact]
		public void LinksBindFlatAndNestedUnderTheirParents()
		{
			DataSet links = new DataSet();
			DataTable table = links.Tables.Add("Links");
			table.Columns.Add("ID", typeof(int));
			table.Columns.Add("ParentID", typeof(int));
			table.Columns.Add("Text");
			table.Columns.Add("Url");
			table.Rows.Add(1, DBNull.Value, "Home", "~/a.aspx");
			// Software comes before its parent Products, so nesting must wait until every row is
			// read.
			table.Rows.Add(3, 2, "Software", "s.aspx");
			table.Rows.Add(2, DBNull.Value, "Products", "p.aspx");
			table.Rows.Add(4, 3, "Tools", "t.aspx");
			table.Rows.Add(5, 2, "Hardware", "h.aspx");

			RadTabStrip strip = new RadTabStrip { DataSource = links, DataTextField = "Text", DataNavigateUrlField = "Url" };
			strip.DataBind();
			// Without ID fields every row goes to the root row, in data order.
			Assert.Equal("Home ~/a.aspx,Software s.aspx,Products p.aspx,Tools t.aspx,Hardware h.aspx", Tree(strip));

			strip = new RadTabStrip { DataSource = links, DataTextField = "Text", DataNavigateUrlField = "Url", DataFieldID = "ID", DataFieldParentID = "ParentID" };
			strip.DataBind();
			// Home's null parent matches no ID and stays in the root row; Tools nests two levels
			// down, under Software under Products.
			Assert.Equal("Home ~/a.aspx,Products p.aspx[Software s.aspx[Tools t.aspx],Hardware h.aspx]", Tree(strip));
		}

		[Fact]
		public void BuildingsFollowTheDeclaredTab()
		{
			DataTable buildings = new DataTable("Buildings");
			buildings.Columns.Add("Name");
			buildings.Columns.Add("Description");
			buildings.Rows.Add("North", "The north building");
			buildings.Rows.Add("South", "The south building");

			RadTabStrip strip = new RadTabStrip();
			strip.Tabs.Add(new Tab("All buildings"));
			// Without AppendDataBoundItems binding would clear the declared tab first; with no
			// DataNavigateUrlField each URL is empty, hence the trailing spaces.
			strip.AppendDataBoundItems = true;
			strip.DataSource = buildings;
			strip.DataTextField = "Name";
			strip.DataBind();
			Assert.Equal("All buildings ,North ,South ", Tree(strip));
		}
	}
}
