// Stand-in for the ActiveX container. Mono's System.Windows.Forms.AxHost cannot create ActiveX
// controls, so this host creates the stand-in control for the wrapper's CLSID (see Control.cs),
// hands it out through a proxy that the wrapper casts to its interface, and connects the
// wrapper's event sink to it.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using ZTVXControls;

    public class AxHost : System.Windows.Forms.AxHost, ISupportInitialize
    {
        private readonly Guid clsid;
        private object ocx;
        private bool disposed;

        protected AxHost(string clsid) : this(clsid, 0)
        {
        }

        protected AxHost(string clsid, int flags) : base(clsid, flags)
        {
            this.clsid = new Guid(clsid);
        }

        void ISupportInitialize.BeginInit()
        {
        }

        /// <summary>
        /// The designer code calls this right after adding the control to its form: the control is
        /// created here, then the wrapper attaches its interface and its event sink.
        /// </summary>
        void ISupportInitialize.EndInit()
        {
            if (this.ocx != null)
            {
                return;
            }
            this.ocx = Control.Create(this.clsid);
            this.AttachInterfaces();
            this.CreateSink();
        }

        public new object GetOcx()
        {
            return this.ocx;
        }

        protected override void CreateHandle()
        {
        }

        protected override void SetVisibleCore(bool value)
        {
        }

        // Keyboard and focus reach every control on a form; a windowless control handles none of it.
        protected override bool ProcessMnemonic(char charCode)
        {
            return false;
        }

        protected override bool IsInputChar(char charCode)
        {
            return false;
        }

        public override bool PreProcessMessage(ref System.Windows.Forms.Message msg)
        {
            return false;
        }

        protected override void OnLostFocus(EventArgs e)
        {
        }

        /// <summary>Disposed is raised once: a handler that disposes the form again must not recurse.</summary>
        protected override void Dispose(bool disposing)
        {
            if (this.disposed)
            {
                return;
            }
            this.disposed = true;
            base.Dispose(disposing);
        }

        /// <summary>
        /// Hands the sink to the control, which raises its events on it.
        /// </summary>
        public new class ConnectionPointCookie
        {
            private Control control;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                this.control = Control.Of(source);
                this.control.Sink = sink;
            }

            public void Disconnect()
            {
                if (this.control != null)
                {
                    this.control.Sink = null;
                    this.control = null;
                }
            }
        }
    }
}
