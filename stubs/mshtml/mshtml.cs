// A stand-in for the mshtml interop interfaces the flow-chart display uses. No browser engine
// here implements them, so the cast of a page's DOM document to IHTMLDocument2 fails and the
// caller's error handler reports it: the chart shows without its extra style sheet.
namespace mshtml
{
	public interface IHTMLStyleSheet
	{
		string cssText { get; set; }
	}

	public interface IHTMLStyleSheetsCollection
	{
		int length { get; }
	}

	public interface IHTMLDocument2
	{
		IHTMLStyleSheetsCollection styleSheets { get; }
		IHTMLStyleSheet createStyleSheet(string bstrHref, int lIndex);
	}
}
