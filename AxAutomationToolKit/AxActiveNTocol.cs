/*
 * Wraps a COM ActiveX control so a Windows Forms form can host it and receive the control's five
 * timer callbacks as ordinary .NET events. AttachInterfaces casts the hosted object to
 * _ActiveNTocol. CreateSink then uses that reference to connect an AxActiveNTocolEventMulticaster
 * to the control's __ActiveNTocol event interface, and DetachSink breaks the connection. Each
 * callback reaches the matching RaiseOnTimerN method, which invokes the handlers that the TimerN
 * event accessors keep in the timerN fields.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    /// <summary>
    /// The CLSID in this attribute and the one passed to the base constructor name the same COM
    /// class; DefaultEvent makes Timer1 the handler a designer generates on double-click.
    /// </summary>
    [AxHost.ClsidAttribute("{3cfc1436-22dc-4ebf-b826-20ff2cc29d66}"), DefaultEvent("Timer1"), DesignTimeVisible(true)]
    public class AxActiveNTocol : AxHost
    {
        private _ActiveNTocol ocx;
        private AxActiveNTocolEventMulticaster eventMulticaster;
        /// <summary>
        /// Set only when CreateSink connects successfully; if it stays null, Disconnect in
        /// DetachSink throws and that exception is swallowed.
        /// </summary>
        private ConnectionPointCookie cookie;
        private EventHandler timer1;
        private EventHandler timer2;
        private EventHandler timer3;
        private EventHandler timer4;
        private EventHandler timer5;

        public AxActiveNTocol() : base("3cfc1436-22dc-4ebf-b826-20ff2cc29d66")
        {
        }

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxActiveNTocolEventMulticaster(this);
                // If ocx is null or the control cannot be connected, the exception is swallowed
                // and no Timer event ever fires.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(__ActiveNTocol));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // A failed cast is swallowed and ocx stays null, which in turn makes CreateSink
                // fail.
                this.ocx = (_ActiveNTocol) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called only by the multicaster; with no handlers attached the field is null and the
        /// callback is dropped.
        /// </summary>
        internal void RaiseOnTimer1(object sender, EventArgs e)
        {
            if (this.timer1 != null)
            {
                this.timer1(sender, e);
            }
        }

        internal void RaiseOnTimer2(object sender, EventArgs e)
        {
            if (this.timer2 != null)
            {
                this.timer2(sender, e);
            }
        }

        internal void RaiseOnTimer3(object sender, EventArgs e)
        {
            if (this.timer3 != null)
            {
                this.timer3(sender, e);
            }
        }

        internal void RaiseOnTimer4(object sender, EventArgs e)
        {
            if (this.timer4 != null)
            {
                this.timer4(sender, e);
            }
        }

        internal void RaiseOnTimer5(object sender, EventArgs e)
        {
            if (this.timer5 != null)
            {
                this.timer5(sender, e);
            }
        }

        public event EventHandler Timer1
        {
            // Synchronized locks this instance for each add or remove. Combine(null, h) yields h,
            // and removing the only handler returns null, which RaiseOnTimer1 then skips.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer1 = (EventHandler) Delegate.Combine(this.timer1, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer1 = (EventHandler) Delegate.Remove(this.timer1, value);
            }
        }

        public event EventHandler Timer2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer2 = (EventHandler) Delegate.Combine(this.timer2, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer2 = (EventHandler) Delegate.Remove(this.timer2, value);
            }
        }

        public event EventHandler Timer3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer3 = (EventHandler) Delegate.Combine(this.timer3, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer3 = (EventHandler) Delegate.Remove(this.timer3, value);
            }
        }

        public event EventHandler Timer4
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer4 = (EventHandler) Delegate.Combine(this.timer4, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer4 = (EventHandler) Delegate.Remove(this.timer4, value);
            }
        }

        public event EventHandler Timer5
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer5 = (EventHandler) Delegate.Combine(this.timer5, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer5 = (EventHandler) Delegate.Remove(this.timer5, value);
            }
        }
    }
}
