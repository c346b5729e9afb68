/*
 * Holds the tab strip's lowercase name and a cached title, which is rebuilt from the name only
 * when the cache is empty.
 */
using System;
using System.Globalization;

namespace Telerik.RadTabStripUtils
{
	internal class ControlHelper
	{
	    private ControlHelper()
	    {
	    }

	    internal const string ControlName = "tabstrip";

	    private static string _controlUpper = "TabStrip";
		internal static string ControlTitle
		{
			get
			{
				if (_controlUpper == string.Empty)
				{
					// Capitalizes only the first letter, culture-independently, so "tabstrip"
					// becomes "Tabstrip".
					_controlUpper = ControlName.Substring(0, 1).ToUpper(CultureInfo.InvariantCulture) + ControlName.Substring(1);
				}
				return _controlUpper;
			}
		}
	}
}
