// Stand-in for System.Windows.Forms.AxHost, whose ActiveX hosting Mono lacks: a plain class written
// for this project with only the members that AxdxVU3 uses; not Microsoft's code. Without COM, the
// "registry" is the application's folder: the control made for a CLSID is the public class, in one
// of the DLLs there, whose Guid is that CLSID and that is not a ComImport class.
using System;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;

namespace AxHostStandIn
{
    public abstract class AxHost : Control
    {
        private readonly Guid clsid;

        private object ocx;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        /// <summary>
        /// The saved state a designer would hand over; the stand-in control keeps no state of its own.
        /// </summary>
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        protected object GetOcx()
        {
            return ocx;
        }

        protected virtual void AttachInterfaces()
        {
        }

        protected virtual void CreateSink()
        {
        }

        protected virtual void DetachSink()
        {
        }

        protected static Color GetColorFromOleColor(uint color)
        {
            return ColorTranslator.FromOle(unchecked((int)color));
        }

        /// <summary>
        /// Makes the control once, fills this host with it if it is a Control, then lets the
        /// subclass attach its interfaces and its event sink, in the order AxHost does.
        /// </summary>
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (ocx != null)
            {
                return;
            }
            ocx = Activator.CreateInstance(ClassOf(clsid));
            Control control = ocx as Control;
            if (control != null)
            {
                control.Dock = DockStyle.Fill;
                Controls.Add(control);
            }
            AttachInterfaces();
            CreateSink();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && ocx != null)
            {
                DetachSink();
            }
            base.Dispose(disposing);
        }

        private static Type ClassOf(Guid clsid)
        {
            foreach (string file in Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll"))
            {
                try
                {
                    foreach (Type type in Assembly.Load(AssemblyName.GetAssemblyName(file)).GetExportedTypes())
                    {
                        if (type.IsClass && !type.IsImport && type.GUID == clsid)
                        {
                            return type;
                        }
                    }
                }
                catch (BadImageFormatException)
                {
                }
            }
            throw new COMException("Class not registered: {" + clsid + "}", unchecked((int)0x80040154));
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet,
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(kind + " " + name + ": the ActiveX control is not created yet.")
            {
            }
        }

        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                Value = clsid;
            }

            public string Value { get; }
        }

        /// <summary>
        /// Connects sink to the source's connection point for eventInterface until Disconnect.
        /// </summary>
        public class ConnectionPointCookie
        {
            private IConnectionPoint connectionPoint;

            private int cookie;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                Guid iid = eventInterface.GUID;
                ((IConnectionPointContainer)source).FindConnectionPoint(ref iid, out connectionPoint);
                connectionPoint.Advise(sink, out cookie);
            }

            public void Disconnect()
            {
                connectionPoint.Unadvise(cookie);
            }
        }
    }
}
