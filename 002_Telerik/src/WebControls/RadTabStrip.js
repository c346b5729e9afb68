// The browser side of RadTabStrip. Tabs are numbered as the server numbers them (data-k); the
// hidden field keeps the selected index of the strip and of every tab, in that order, and goes
// back with the form. window[clientId] is the strip object that page script uses.
function RadTabStrip(id, options)
{
	this.Options = options;
	this.Element = document.getElementById(id);
	this.State = document.getElementById(id + "_Selected");
	this.Selected = this.State.value.split(",").map(Number);
	this.K = 0;
	this.All = [this];
	this.Tabs = [];
	var items = this.Element.getElementsByTagName("li");
	for (var i = 0; i < items.length; i++)
		new RadTab(this, items[i]);
	this.Update();
}

RadTabStrip.prototype.Click = function (tab, e)
{
	if (!tab.Enabled || !tab.NavigateUrl)
		e.preventDefault();
	if (this.SelectTab(tab) && this.Options.autoPostBack && !tab.NavigateUrl)
		__doPostBack(this.Options.uniqueId, "" + tab.K);
};

// Selects the tab in its row and clears the selection of its own row, so that it is the
// innermost selected tab.
RadTabStrip.prototype.SelectTab = function (tab)
{
	if (!tab.Enabled)
		return false;
	this.Selected[tab.Owner.K] = tab.Index;
	this.Selected[tab.K] = -1;
	this.Update();
	return true;
};

// Marks the selected and disabled tabs and shows the rows of the selected tabs alone.
RadTabStrip.prototype.Update = function ()
{
	var shown = [true];
	for (var k = 1; k < this.All.length; k++)
	{
		var tab = this.All[k], selected = this.Selected[tab.Owner.K] == tab.Index;
		shown[k] = shown[tab.Owner.K] && selected;
		tab.Element.className = "rtsTab" + (selected ? " rtsSelected" : "") + (tab.Enabled ? "" : " rtsDisabled");
	}
	var rows = this.Element.querySelectorAll("ul[data-k]");
	for (var i = 0; i < rows.length; i++)
		rows[i].style.display = shown[rows[i].getAttribute("data-k")] ? "" : "none";
	this.SelectedTab = this.Tabs[this.Selected[0]] || null;
	this.State.value = this.Selected.join(",");
};

function RadTab(strip, element)
{
	var tab = this, link = element.getElementsByTagName("a")[0];
	this.Strip = strip;
	this.Element = element;
	this.K = +element.getAttribute("data-k");
	this.Owner = strip.All[+element.parentNode.getAttribute("data-k")];
	this.Index = this.Owner.Tabs.push(this) - 1;
	this.Tabs = [];
	this.Text = link.innerHTML;
	this.NavigateUrl = link.getAttribute("href") == "#" ? "" : link.href;
	this.Enabled = element.className.indexOf("rtsDisabled") < 0;
	strip.All[this.K] = this;
	element.onclick = function (e) { strip.Click(tab, e); };
}

RadTab.prototype.Select = function ()
{
	return this.Strip.SelectTab(this);
};
