// Stand-in for System.Windows.Forms.AxHost. There is no COM on this machine, and Mono's AxHost
// cannot host an ActiveX control, so the wrappers of 014 bind to this class instead (it lives in
// their own namespace). It hosts the stubs class whose Guid is the wrapper's CLSID.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace welrelix.scpax
{
    public abstract class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object ocx;
        private AboutBoxDelegate aboutBoxDelegate;
        private static AxHost lastFocused;

        /// <summary>
        /// Mono never counts itself user-interactive, so an exception left from an event handler
        /// ends the program; .NET shows its exception dialog and goes on (Abort ends it): so here.
        /// </summary>
        static AxHost()
        {
            Application.ThreadException += (s, e) =>
            {
                if (new ThreadExceptionDialog(e.Exception).ShowDialog() == DialogResult.Abort) Application.Exit();
            };
        }

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        [Browsable(false)]
        public ContainerControl ContainingControl { get; set; }

        [Browsable(false)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        /// <summary>
        /// The hosted control's focus; the host itself never keeps it. Mono's ToolBar takes the
        /// focus on a click, which Windows' does not, so while a ToolBar holds it the focus still
        /// counts for the control that had it last.
        /// </summary>
        public new bool Focused
        {
            get { return ocx is Control control ? control.Focused || lastFocused == this && FindForm()?.ActiveControl is ToolBar : base.Focused; }
        }

        public void BeginInit() { }

        /// <summary>Makes the control object once the designer code is done, shown or hidden (a hidden host gets no handle).</summary>
        public void EndInit()
        {
            CreateOcx();
        }

        public object GetOcx()
        {
            return ocx;
        }

        public void ShowAboutBox()
        {
            aboutBoxDelegate?.Invoke();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            CreateOcx();
        }

        private void CreateOcx()
        {
            if (ocx != null) return;
            Type type = typeof(AxHost).Assembly.GetTypes().First(t => !t.IsImport && t.IsClass && t.GUID == clsid && t.IsDefined(typeof(GuidAttribute), false));
            ocx = Activator.CreateInstance(type);
            if (ocx is Control control)
            {
                control.Dock = DockStyle.Fill;
                control.GotFocus += (s, e) => lastFocused = this;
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
                ocx = null;
            }
            base.Dispose(disposing);
        }

        protected virtual void AttachInterfaces() { }

        protected virtual void CreateSink() { }

        protected virtual void DetachSink() { }

        protected bool PropsValid()
        {
            return ocx != null;
        }

        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
            aboutBoxDelegate = d;
        }

        protected static Color GetColorFromOleColor(uint color)
        {
            return OleColor.ToColor(color);
        }

        protected static uint GetOleColorFromColor(Color color)
        {
            return OleColor.FromColor(color);
        }

        protected static Font GetFontFromIFont(object font)
        {
            return OleFont.ToFont(font as stdole.Font);
        }

        protected static object GetIFontFromFont(Font font)
        {
            return font == null ? null : new OleFont(font);
        }

        public delegate void AboutBoxDelegate();

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        [AttributeUsage(AttributeTargets.Class, Inherited = false)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                Value = clsid;
            }

            public string Value { get; }
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(kind + " of " + name + " needs the control to be created first.")
            {
            }
        }

        /// <summary>
        /// Joins each method of the event interface on the sink to the source's .NET event of
        /// the same name, which the source declares through its coclass's _Event interface.
        /// </summary>
        public class ConnectionPointCookie
        {
            private readonly object source;
            private readonly EventInfo[] events;
            private readonly Delegate[] handlers;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                Type events = source.GetType().GetInterfaces().First(i => i.FullName == eventInterface.FullName + "_Event");
                InterfaceMapping map = sink.GetType().GetInterfaceMap(eventInterface);
                this.source = source;
                this.events = events.GetEvents();
                handlers = new Delegate[this.events.Length];
                for (int i = 0; i < this.events.Length; i++)
                {
                    MethodInfo method = map.TargetMethods[Array.FindIndex(map.InterfaceMethods, m => m.Name == this.events[i].Name)];
                    handlers[i] = Delegate.CreateDelegate(this.events[i].EventHandlerType, sink, method);
                    this.events[i].AddEventHandler(source, handlers[i]);
                }
            }

            public void Disconnect()
            {
                for (int i = 0; i < events.Length; i++)
                {
                    events[i].RemoveEventHandler(source, handlers[i]);
                }
            }
        }
    }
}
