// Stand-in for System.Windows.Forms.AxHost, written for this project. Mono has no ActiveX: its
// AxHost cannot create the CTDx9 control. Outside Windows the AxCTDX9Lib project compiles
// this plain Control in its place (C# binds to it, warning CS0436). It holds only what
// AxCTDx9.cs and the forms use, and hosts the stand-in control of CTDx9StandIn.cs.
using System.ComponentModel;

namespace System.Windows.Forms
{
    public abstract class AxHost : Control, ISupportInitialize
    {
        private AxCTDX9Lib.CTDx9StandIn ocx;

        /// <summary>
        /// The stand-in control exists from construction, so the wrapper's ocx is set before the
        /// designer's code and the form use it. The order is the real one: interfaces, then sink.
        /// </summary>
        protected AxHost(string clsid)
        {
            SetStyle(ControlStyles.ResizeRedraw, true);
            ocx = new AxCTDX9Lib.CTDx9StandIn(this);
            AttachInterfaces();
            CreateSink();
        }

        public State OcxState { get; set; }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }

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

        protected delegate void AboutBoxDelegate();

        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                DetachSink();
                ocx.DisConnectSvr();
                ocx.EndPlayFile();
            }
            base.Dispose(disposing);
        }

        public class State
        {
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(name + " (" + kind + ")")
            {
            }
        }

        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
            }
        }

        /// <summary>Hands the sink (the wrapper's multicaster) to the stand-in control.</summary>
        public class ConnectionPointCookie
        {
            private AxCTDX9Lib.CTDx9StandIn source;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                this.source = (AxCTDX9Lib.CTDx9StandIn)source;
                this.source.Sink = (CTDX9Lib._DCTDx9Events)sink;
            }

            public void Disconnect()
            {
                source.Sink = null;
            }
        }
    }
}
