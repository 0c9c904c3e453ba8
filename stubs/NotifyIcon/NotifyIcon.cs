// Stand-in for HansBlomme.Windows.Forms.NotifyIcon, an outside tray icon component with balloon
// tips. Only the members that ClientUtility calls; it hands on to System.Windows.Forms.NotifyIcon.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace HansBlomme.Windows.Forms
{
	public class NotifyIcon : Component
	{
		public enum EBalloonIcon
		{
			None = 0,
			Info = 1,
			Warning = 2,
			Error = 3
		}

		public delegate void BalloonClickEventHandler(object sender);

		readonly System.Windows.Forms.NotifyIcon m_icon = new System.Windows.Forms.NotifyIcon();

		public event EventHandler DoubleClick;
		public event BalloonClickEventHandler BalloonClick;

		public NotifyIcon()
		{
			m_icon.DoubleClick += delegate(object sender, EventArgs e) { if (DoubleClick != null) DoubleClick(this, e); };
			m_icon.BalloonTipClicked += delegate(object sender, EventArgs e) { if (BalloonClick != null) BalloonClick(this); };
		}

		public ContextMenu ContextMenu { get { return m_icon.ContextMenu; } set { m_icon.ContextMenu = value; } }
		public Icon Icon { get { return m_icon.Icon; } set { m_icon.Icon = value; } }
		public bool Visible { get { return m_icon.Visible; } set { m_icon.Visible = value; } }

		/// <summary>Windows Forms refuses tooltip text over 63 characters; longer text is cut there.</summary>
		public string Text
		{
			get { return m_icon.Text; }
			set { m_icon.Text = value != null && value.Length > 63 ? value.Substring(0, 63) : value; }
		}

		public void ShowBalloon(EBalloonIcon icon, string text, string title, int timeout)
		{
			m_icon.ShowBalloonTip(timeout, title, text, (ToolTipIcon)icon);
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing) m_icon.Dispose();
			base.Dispose(disposing);
		}
	}
}
