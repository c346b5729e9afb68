// The browser side of RadTabStrip. Tabs are numbered as the server numbers them (data-k); the
// hidden field keeps the selected index of the strip and of every tab, in that order, and goes
// back with the form. window[clientId] is the strip object that page script uses.
function RadTabStrip(id, options)
{
	var strip = this;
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

	this.View = this.Element.querySelector(".rtsView");
	if (this.View)
	{
		this.Element.querySelector(".rtsPrevious").onclick = function (e) { e.preventDefault(); strip.Scroll(-1); };
		this.Element.querySelector(".rtsNext").onclick = function (e) { e.preventDefault(); strip.Scroll(1); };
		window.addEventListener("load", function () { strip.ShowScrollButtons(); });
		window.addEventListener("resize", function () { strip.ShowScrollButtons(); });
		this.ShowScrollButtons();
	}
}

RadTabStrip.prototype.Click = function (tab, e)
{
	var selected = this.SelectTab(tab);
	if (!selected || !tab.NavigateUrl)
		e.preventDefault();
	if (selected && this.Options.autoPostBack && !tab.NavigateUrl)
		__doPostBack(this.Options.uniqueId, "" + tab.K);
};

// Selects the tab in its row and clears the selection of its own row, so that it is the
// innermost selected tab. Validation, when the strip causes it, and the selecting handler may
// refuse a change; a root tab shows the page view of its index.
RadTabStrip.prototype.SelectTab = function (tab)
{
	var old = tab.Owner.Tabs[this.Selected[tab.Owner.K]];
	if (!tab.Enabled)
		return false;
	if (old != tab && (!this.Validate() || this.Raise("TabSelecting", tab) === false))
		return false;
	this.Selected[tab.Owner.K] = tab.Index;
	this.Selected[tab.K] = -1;
	this.Update();
	for (var i = 0; i < this.Options.pageViews.length && !tab.Owner.K; i++)
		document.getElementById(this.Options.pageViews[i]).style.display = i == tab.Index ? "" : "none";
	if (old != tab)
	{
		if (old)
			this.Raise("TabUnSelected", old);
		this.Raise("TabSelected", tab);
	}
	return true;
};

RadTabStrip.prototype.Validate = function ()
{
	return !this.Options.causesValidation || typeof Page_ClientValidate != "function" || Page_ClientValidate();
};

// Calls the page's function named for the event with the strip and the tab.
RadTabStrip.prototype.Raise = function (name, tab)
{
	var handler = window[this.Options.events[name]];
	return handler ? handler(this, { Tab: tab }) : undefined;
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

// Scrolls the root row by one tab with per-tab scrolling, otherwise by a fixed step.
RadTabStrip.prototype.Scroll = function (direction)
{
	var left = this.View.scrollLeft;
	if (!this.Options.perTabScrolling)
	{
		this.View.scrollLeft = left + direction * 50;
		return;
	}
	for (var i = direction > 0 ? 0 : this.Tabs.length - 1; this.Tabs[i]; i += direction)
	{
		var tabLeft = this.Tabs[i].Element.offsetLeft;
		if (direction > 0 ? tabLeft > left : tabLeft < left)
		{
			this.View.scrollLeft = tabLeft;
			break;
		}
	}
};

RadTabStrip.prototype.ShowScrollButtons = function ()
{
	var overflows = this.View.scrollWidth > this.View.clientWidth;
	this.Element.querySelector(".rtsPrevious").style.display = overflows ? "" : "none";
	this.Element.querySelector(".rtsNext").style.display = overflows ? "" : "none";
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
	element.onmouseenter = function () { strip.Raise("MouseOver", tab); };
	element.onmouseleave = function () { strip.Raise("MouseOut", tab); };
}

RadTab.prototype.Select = function ()
{
	return this.Strip.SelectTab(this);
};

RadTab.prototype.Enable = function ()
{
	this.Enabled = true;
	this.Strip.Update();
};

RadTab.prototype.Disable = function ()
{
	this.Enabled = false;
	this.Strip.Update();
};
