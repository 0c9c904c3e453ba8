// Stand-in for AxSHDocVw, the Windows Forms wrapper of Internet Explorer's WebBrowser ActiveX
// control, which needs COM and Windows. It is a plain control, not a renderer: it loads a page
// (a file, or an http URL through the default proxy), shows the page's text with its links
// clickable, keeps LocationURL and an mshtml document of the page, and raises the navigation
// events in the order the suite's handlers expect. Only the members that the suite calls.
using System;
using System.ComponentModel;
using System.IO;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace AxSHDocVw
{
	/// <summary>
	/// These event argument classes carry only the fields their constructors set. Internet
	/// Explorer's own versions carry more, such as BeforeNavigate2's cancel flag, so a handler here
	/// cannot stop a navigation.
	/// </summary>
	public delegate void DWebBrowserEvents2_BeforeNavigate2EventHandler(object sender, DWebBrowserEvents2_BeforeNavigate2Event e);
	public delegate void DWebBrowserEvents2_NavigateComplete2EventHandler(object sender, DWebBrowserEvents2_NavigateComplete2Event e);
	public delegate void DWebBrowserEvents2_DocumentCompleteEventHandler(object sender, DWebBrowserEvents2_DocumentCompleteEvent e);
	public delegate void DWebBrowserEvents2_ProgressChangeEventHandler(object sender, DWebBrowserEvents2_ProgressChangeEvent e);

	public class DWebBrowserEvents2_BeforeNavigate2Event
	{
		public object pDisp;
		public string uRL;
		public DWebBrowserEvents2_BeforeNavigate2Event(object pDisp, string uRL) { this.pDisp = pDisp; this.uRL = uRL; }
	}

	public class DWebBrowserEvents2_NavigateComplete2Event
	{
		public object pDisp;
		public string uRL;
		public DWebBrowserEvents2_NavigateComplete2Event(object pDisp, string uRL) { this.pDisp = pDisp; this.uRL = uRL; }
	}

	public class DWebBrowserEvents2_DocumentCompleteEvent
	{
		public object pDisp;
		public string uRL;
		public DWebBrowserEvents2_DocumentCompleteEvent(object pDisp, string uRL) { this.pDisp = pDisp; this.uRL = uRL; }
	}

	public class DWebBrowserEvents2_ProgressChangeEvent
	{
		public int progress;
		public int progressMax;
		public DWebBrowserEvents2_ProgressChangeEvent(int progress, int progressMax) { this.progress = progress; this.progressMax = progressMax; }
	}

	public class AxWebBrowser : Control, ISupportInitialize
	{
		readonly LinkLabel m_view = new LinkLabel();
		string m_locationURL = "";
		object m_document;

		public event DWebBrowserEvents2_BeforeNavigate2EventHandler BeforeNavigate2;
		public event DWebBrowserEvents2_NavigateComplete2EventHandler NavigateComplete2;
		public event DWebBrowserEvents2_DocumentCompleteEventHandler DocumentComplete;
		public event DWebBrowserEvents2_ProgressChangeEventHandler ProgressChange;

		public AxWebBrowser()
		{
			BackColor = System.Drawing.Color.White;
			m_view.Dock = DockStyle.Fill;
			m_view.BackColor = System.Drawing.Color.White;
			m_view.ForeColor = System.Drawing.Color.Black;
			m_view.LinkClicked += delegate(object sender, LinkLabelLinkClickedEventArgs e) { Navigate(Resolve((string)e.Link.LinkData)); };
			Controls.Add(m_view);
		}

		/// <summary>
		/// OcxState is a plain property here that nothing reads, while on AxHost it carries the
		/// control's saved state.
		/// </summary>
		public AxHost.State OcxState { get; set; }
		public ContainerControl ContainingControl { get; set; }
		public new bool RightToLeft { get; set; }
		public string LocationURL { get { return m_locationURL; } }
		public object Document { get { return m_document; } }

		/// <summary>
		/// BeginInit and EndInit do nothing here, whereas AxHost uses EndInit to finish creating
		/// the ActiveX control. The view here exists from construction on.
		/// </summary>
		public void BeginInit() { }
		public void EndInit() { }

		public void Navigate2(string URL) { Navigate(URL); }

		/// <summary>
		/// This Navigate loads the page and raises every event before it returns. The real control
		/// returns at once and raises its events later, from the message loop.
		/// </summary>
		public void Navigate(string URL)
		{
			if (BeforeNavigate2 != null) BeforeNavigate2(this, new DWebBrowserEvents2_BeforeNavigate2Event(this, URL));
			string html = Load(URL);
			if (ProgressChange != null) ProgressChange(this, new DWebBrowserEvents2_ProgressChangeEvent(0, html.Length));
			m_locationURL = URL;
			m_document = new mshtml.HTMLDocumentClass(html);
			Show(html);
			if (ProgressChange != null) ProgressChange(this, new DWebBrowserEvents2_ProgressChangeEvent(html.Length, html.Length));
			// Internet Explorer ends a load with a progress of -1.
			if (ProgressChange != null) ProgressChange(this, new DWebBrowserEvents2_ProgressChangeEvent(-1, html.Length));
			if (NavigateComplete2 != null) NavigateComplete2(this, new DWebBrowserEvents2_NavigateComplete2Event(this, URL));
			if (DocumentComplete != null) DocumentComplete(this, new DWebBrowserEvents2_DocumentCompleteEvent(this, URL));
		}

		/// <summary>The page's HTML; a page that cannot be loaded gives an error page whose title holds no number.</summary>
		static string Load(string url)
		{
			try
			{
				if (Regex.IsMatch(url, "^https?://", RegexOptions.IgnoreCase))
				{
					HttpWebRequest request = (HttpWebRequest)WebRequest.Create(url);
					request.Proxy = WebRequest.DefaultWebProxy;
					request.Timeout = 10000;
					using (WebResponse response = request.GetResponse())
					using (StreamReader reader = new StreamReader(response.GetResponseStream()))
						return reader.ReadToEnd();
				}
				string path = Regex.Replace(url.Split('?')[0], "^file:///?", "", RegexOptions.IgnoreCase);
				return File.ReadAllText(path);
			}
			catch (Exception ex)
			{
				return "<html><head><title>The page cannot be displayed</title></head><body><table><tr><td>The page cannot be displayed<br>"
					+ WebUtility.HtmlEncode(url) + "<br>" + WebUtility.HtmlEncode(ex.Message) + "</td></tr></table></body></html>";
			}
		}

		/// <summary>A link's href against LocationURL, as Internet Explorer resolves it.</summary>
		string Resolve(string href)
		{
			if (Regex.IsMatch(href, "^[A-Za-z][A-Za-z0-9+.-]+:")) return href;
			if (Regex.IsMatch(m_locationURL, "^https?://", RegexOptions.IgnoreCase)) return new Uri(new Uri(m_locationURL), href).ToString();
			string page = m_locationURL.Split('?')[0];
			if (href.StartsWith("?")) return page + href;
			return page.Substring(0, Math.Max(page.LastIndexOf('/'), page.LastIndexOf('\\')) + 1) + href;
		}

		/// <summary>Shows the body's text, one line per block, with each link clickable.</summary>
		void Show(string html)
		{
			StringBuilder text = new StringBuilder();
			System.Collections.ArrayList links = new System.Collections.ArrayList();
			html = Regex.Replace(html, @"<(head|script|style)[\s>].*?</\1>", "", RegexOptions.IgnoreCase | RegexOptions.Singleline);
			int linkStart = -1;
			string href = null;
			foreach (Match token in Regex.Matches(html, @"<(/?)([A-Za-z0-9]+)([^>]*)>|[^<]+"))
			{
				if (token.Groups[2].Success && token.Groups[2].Value.Length > 0)
				{
					string tag = token.Groups[2].Value.ToLowerInvariant();
					bool closing = token.Groups[1].Value == "/";
					Match attribute = Regex.Match(token.Groups[3].Value, @"href\s*=\s*[""']?([^""'\s>]*)", RegexOptions.IgnoreCase);
					if (tag == "a" && !closing && attribute.Success) { linkStart = text.Length; href = attribute.Groups[1].Value; }
					else if (tag == "a" && closing && href != null)
					{
						if (text.Length > linkStart) links.Add(new LinkLabel.Link(linkStart, text.Length - linkStart, href));
						href = null;
					}
					else if (Regex.IsMatch(tag, "^(br|p|div|tr|table|h[1-6]|li|ul|center)$") && text.Length > 0 && text[text.Length - 1] != '\n') text.Append("\n");
					else if ((tag == "td" || tag == "th") && !closing && text.Length > 0 && text[text.Length - 1] != '\n') text.Append(" ");
				}
				else
				{
					// Internet Explorer also reads "&nbsp" without its semicolon.
					string words = Regex.Replace(WebUtility.HtmlDecode(Regex.Replace(token.Value, "&nbsp(?!;)", "&nbsp;")), @"\s+", " ");
					if (text.Length == 0 || text[text.Length - 1] == '\n') words = words.TrimStart();
					text.Append(words);
				}
			}
			m_view.Text = text.ToString();
			m_view.Links.Clear();
			foreach (LinkLabel.Link link in links) m_view.Links.Add(link);
		}
	}
}
