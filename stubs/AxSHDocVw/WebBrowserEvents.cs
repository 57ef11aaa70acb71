// Event arguments of the plain stand-in for the Internet Explorer Web Browser ActiveX control,
// written for this project because no COM/ActiveX hosting exists here; not the vendor's code.
using System;

namespace AxSHDocVw
{
    public class DWebBrowserEvents2_ProgressChangeEvent : EventArgs
    {
        public readonly int progress;
        public readonly int progressMax;

        public DWebBrowserEvents2_ProgressChangeEvent(int progress, int progressMax)
        {
            this.progress = progress;
            this.progressMax = progressMax;
        }
    }

    public class DWebBrowserEvents2_TitleChangeEvent : EventArgs
    {
        public readonly string text;

        public DWebBrowserEvents2_TitleChangeEvent(string text)
        {
            this.text = text;
        }
    }
}
