namespace Telerik.RadControlUtils
{
	//this is to avoid bogus Resharper warnings:
	//http://www.jetbrains.net/jira/browse/RSRP-113795
	class ResharperHack { }
}
