// Stand-in for System.Windows.Forms.AxHost, whose COM/ActiveX hosting Mono does not implement.
// It sits in the wrappers' own namespace, so AxActiveMbus, AxSPButton and the other wrappers bind
// to it unchanged. On EndInit it creates the control stand-in of this assembly whose [Guid] is the
// wrapper's CLSID and docks it inside itself.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using AutomationToolKit.Stubs;

namespace AxAutomationToolKit
{
    public class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object ocx;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public ContainerControl ContainingControl { get; set; }

        public void BeginInit()
        {
        }

        /// <summary>
        /// Finds the control by matching [Guid] among this assembly's types, and throws if none
        /// matches, where the real AxHost creates the registered ActiveX control through COM.
        /// </summary>
        public void EndInit()
        {
            if (ocx != null)
                return;
            Type type = typeof(AxHost).Assembly.GetTypes().First(t => t.GUID == clsid && !t.IsImport && typeof(Control).IsAssignableFrom(t));
            Control control = (Control)Activator.CreateInstance(type);
            control.Dock = DockStyle.Fill;
            Controls.Add(control);
            ocx = control;
            AttachInterfaces();
            CreateSink();
        }

        public object GetOcx()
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

        protected override void Dispose(bool disposing)
        {
            if (disposing && ocx != null)
                DetachSink();
            base.Dispose(disposing);
        }

        protected static Color GetColorFromOleColor(uint oleColor)
        {
            return OleColor.ToColor(oleColor);
        }

        protected static uint GetOleColorFromColor(Color color)
        {
            return OleColor.FromColor(color);
        }

        protected static object GetIPictureFromPicture(Image image)
        {
            // Wraps the image in a PictureStandIn, where the real AxHost gives an OLE picture
            // object.
            return image == null ? null : new PictureStandIn(image);
        }

        protected static Image GetPictureFromIPicture(object picture)
        {
            return picture == null ? null : ((PictureStandIn)picture).Image;
        }

        protected static Font GetFontFromIFont(object font)
        {
            return font == null ? null : FontStandIn.ToFont((stdole.Font)font);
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

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public class InvalidActiveXStateException : Exception
        {
            private readonly string name;
            private readonly ActiveXInvokeKind kind;

            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(kind + " " + name + ": the control does not exist yet")
            {
                this.name = name;
                this.kind = kind;
            }

            public override string ToString()
            {
                return kind + ":" + name;
            }
        }

        /// <summary>
        /// Advises the sink on the control stand-in, which then calls the event interface's
        /// methods on it; Disconnect unadvises it.
        /// </summary>
        public class ConnectionPointCookie
        {
            private ConnectionPoint source;
            private readonly object sink;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                if (!eventInterface.IsInstanceOfType(sink))
                    throw new InvalidCastException("The sink does not implement " + eventInterface.Name);
                this.source = ((IEventSource)source ?? throw new ArgumentNullException(nameof(source))).ConnectionPoint;
                this.sink = sink;
                this.source.Advise(sink);
            }

            public void Disconnect()
            {
                source?.Unadvise(sink);
                source = null;
            }
        }
    }
}
