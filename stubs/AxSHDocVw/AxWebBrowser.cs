// A plain stand-in for the Internet Explorer Web Browser ActiveX control (AxSHDocVw.AxWebBrowser),
// written for this project because no COM/ActiveX hosting exists here. It is not the vendor's
// code: it holds only the members ValroTix calls, opens local pages only and shows their text
// with the tags stripped instead of rendering HTML.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Net;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace AxSHDocVw
{
    public class AxWebBrowser : Control, ISupportInitialize
    {
        private readonly RichTextBox view = new RichTextBox();
        private readonly List<string> history = new List<string>();
        private int historyIndex = -1;
        private string pendingUrl;

        public AxWebBrowser()
        {
            view.ReadOnly = true;
            view.BackColor = SystemColors.Window;
            view.Dock = DockStyle.Fill;
            Controls.Add(view);
        }

        public event EventHandler<DWebBrowserEvents2_ProgressChangeEvent> ProgressChange;
        public event EventHandler<DWebBrowserEvents2_TitleChangeEvent> TitleChange;

        public ContainerControl ContainingControl { get; set; }

        public AxHost.State OcxState { get; set; }

        /// <summary>The text of the page shown; Nothing before the first page.</summary>
        public object Document { get; private set; }

        /// <summary>The URL of the page shown, as it was given to Navigate; "" before the first page.</summary>
        public string LocationURL { get; private set; } = "";

        /// <summary>
        /// Starts loading the local page at url (a path or a file: URL) and adds it to the history,
        /// dropping any pages ahead of the current one.
        /// </summary>
        public void Navigate(string url)
        {
            history.RemoveRange(historyIndex + 1, history.Count - historyIndex - 1);
            history.Add(url);
            historyIndex++;
            Load(url);
        }

        /// <summary>Drops the page that has not finished loading.</summary>
        public void Stop()
        {
            pendingUrl = null;
        }

        /// <summary>Shows the previous page of the history; throws when there is none.</summary>
        public void GoBack()
        {
            if (historyIndex <= 0)
            {
                throw new InvalidOperationException("There is no previous page.");
            }

            historyIndex--;
            Load(history[historyIndex]);
        }

        /// <summary>Shows the next page of the history; throws when there is none.</summary>
        public void GoForward()
        {
            if (historyIndex >= history.Count - 1)
            {
                throw new InvalidOperationException("There is no next page.");
            }

            historyIndex++;
            Load(history[historyIndex]);
        }

        /// <summary>Navigates to the first page visited; does nothing before any navigation.</summary>
        public void GoHome()
        {
            if (history.Count > 0)
            {
                Navigate(history[0]);
            }
        }

        void ISupportInitialize.BeginInit()
        {
        }

        void ISupportInitialize.EndInit()
        {
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (pendingUrl != null)
            {
                BeginInvoke((Action)ShowPendingPage);
            }
        }

        /// <summary>A page loads once the window's messages run, as a browser's does.</summary>
        private void Load(string url)
        {
            pendingUrl = url;
            if (IsHandleCreated)
            {
                BeginInvoke((Action)ShowPendingPage);
            }
        }

        private void ShowPendingPage()
        {
            string url = pendingUrl;
            pendingUrl = null;
            if (url != null)
            {
                ShowPage(url);
            }
        }

        private void ShowPage(string url)
        {
            ProgressChange?.Invoke(this, new DWebBrowserEvents2_ProgressChangeEvent(0, 100));

            string path = url.StartsWith("file:", StringComparison.OrdinalIgnoreCase) ? new Uri(url).LocalPath : url;
            if (!File.Exists(path) && Path.DirectorySeparatorChar != '\\')
            {
                path = path.Replace('\\', '/');
            }

            string title;
            string text;
            if (File.Exists(path))
            {
                string html = File.ReadAllText(path);
                Match titleMatch = Regex.Match(html, @"<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                title = titleMatch.Success ? WebUtility.HtmlDecode(titleMatch.Groups[1].Value.Trim()) : url;
                text = ToText(html);
            }
            else
            {
                title = "Page not found";
                text = "The page cannot be found: " + url;
            }

            LocationURL = url;
            Document = text;
            view.Text = text;
            ProgressChange?.Invoke(this, new DWebBrowserEvents2_ProgressChangeEvent(100, 100));
            TitleChange?.Invoke(this, new DWebBrowserEvents2_TitleChangeEvent(title));
        }

        private static string ToText(string html)
        {
            const RegexOptions options = RegexOptions.IgnoreCase | RegexOptions.Singleline;
            string text = Regex.Replace(html, @"<(head|script|style)\b.*?</\1\s*>", "", options);
            text = Regex.Replace(text, @"<!--.*?-->|<[^>]*>", "", options);
            text = WebUtility.HtmlDecode(text);
            text = Regex.Replace(text, @"\r\n?", "\n");
            text = Regex.Replace(text, @"\n\s*\n\s*", "\n\n");
            return text.Trim().Replace("\n", Environment.NewLine);
        }
    }
}
