// Stand-in for mshtml (Microsoft.mshtml.dll), Internet Explorer's HTML document object model,
// which needs COM and Windows. Only the members that the suite calls: a document's title and its
// elements by tag, as Register's DocumentComplete handler reads them. The browser stand-in
// (stubs/AxSHDocVw) makes one of these for every page that it loads.
using System.Collections;
using System.Text.RegularExpressions;

namespace mshtml
{
	public interface IHTMLElement
	{
		string tagName { get; }
		object document { get; }
	}

	public interface IHTMLElementCollection
	{
		object item(object name = null, object index = null);
		object tags(object tagName);
	}

	public interface DispHTMLDocument
	{
		string title { get; }
		IHTMLElementCollection all { get; }
	}

	public interface HTMLDocument : DispHTMLDocument
	{
	}

	/// <summary>A loaded page: its title and one element per tag in it.</summary>
	public class HTMLDocumentClass : HTMLDocument
	{
		readonly string m_title;
		readonly HTMLElementCollection m_all = new HTMLElementCollection();

		public HTMLDocumentClass(string html)
		{
			Match title = Regex.Match(html, @"<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline);
			m_title = title.Success ? System.Net.WebUtility.HtmlDecode(title.Groups[1].Value).Trim() : "";
			foreach (Match tag in Regex.Matches(html, @"<([A-Za-z][A-Za-z0-9]*)"))
			{
				string name = tag.Groups[1].Value.ToUpperInvariant();
				m_all.Add(new HTMLElement(name, this));
				// Internet Explorer gives every table a TBODY, written in the page or not.
				if (name == "TABLE") m_all.Add(new HTMLElement("TBODY", this));
			}
		}

		public string title { get { return m_title; } }
		public IHTMLElementCollection all { get { return m_all; } }
	}

	public class HTMLElement : IHTMLElement
	{
		readonly string m_tagName;
		readonly object m_document;

		public HTMLElement(string tagName, object document)
		{
			m_tagName = tagName;
			m_document = document;
		}

		public string tagName { get { return m_tagName; } }
		public object document { get { return m_document; } }
	}

	public class HTMLElementCollection : IHTMLElementCollection
	{
		readonly ArrayList m_items = new ArrayList();

		internal void Add(IHTMLElement element) { m_items.Add(element); }

		/// <summary>The element at index; Nothing past the end.</summary>
		public object item(object name = null, object index = null)
		{
			int i = index == null ? 0 : System.Convert.ToInt32(index);
			return i >= 0 && i < m_items.Count ? m_items[i] : null;
		}

		public object tags(object tagName)
		{
			HTMLElementCollection found = new HTMLElementCollection();
			string wanted = System.Convert.ToString(tagName).ToUpperInvariant();
			foreach (IHTMLElement element in m_items)
				if (element.tagName == wanted) found.Add(element);
			return found;
		}
	}
}
