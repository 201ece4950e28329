/*
 * Hosts an ActiveX control in a form, forwards a string Value property to it, and turns its
 * UpdateSample and Click callbacks into the UpdateSample and ClickEvent events. AttachInterfaces
 * stores the hosted object as _LCDPanel. CreateSink then connects an AxLCDPanelEventMulticaster to
 * the control's __LCDPanel interface. That sink calls RaiseOnUpdateSample or RaiseOnClickEvent,
 * which invoke the handlers held in updateSample and clickEvent. DetachSink breaks the connection.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// DefaultEvent makes UpdateSample the handler a designer generates when the control is
    /// double-clicked.
    /// </summary>
    [AxHost.ClsidAttribute("{5c461ef8-e7da-46e6-b735-947d455b935b}"), DefaultEvent("UpdateSample"), DesignTimeVisible(true)]
    public class AxLCDPanel : AxHost
    {
        private _LCDPanel ocx;
        private AxLCDPanelEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;
        private EventHandler updateSample;
        private EventHandler clickEvent;

        public AxLCDPanel() : base("5c461ef8-e7da-46e6-b735-947d455b935b")
        {
        }

        /// <summary>
        /// Throws InvalidActiveXStateException before the control exists or after a failed cast;
        /// Hidden keeps the designer from writing the value into generated code.
        /// </summary>
        [DispId(0x68030000), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Value
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Value;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Value = value;
            }
        }

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxLCDPanelEventMulticaster(this);
                // A null ocx or a failed connection throws here and is swallowed, leaving cookie
                // null. Then neither event fires, and Disconnect in DetachSink throws and is
                // swallowed too.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(__LCDPanel));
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
                this.ocx = (_LCDPanel) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called only by the multicaster; with no handlers attached the field is null and the
        /// callback is dropped.
        /// </summary>
        internal void RaiseOnUpdateSample(object sender, EventArgs e)
        {
            if (this.updateSample != null)
            {
                this.updateSample(sender, e);
            }
        }

        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (this.clickEvent != null)
            {
                this.clickEvent(sender, e);
            }
        }

        public event EventHandler UpdateSample
        {
            // Synchronized locks this instance for each add or remove; removing the only handler
            // makes Delegate.Remove return null, which RaiseOnUpdateSample skips.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.updateSample = (EventHandler) Delegate.Combine(this.updateSample, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.updateSample = (EventHandler) Delegate.Remove(this.updateSample, value);
            }
        }

        /// <summary>
        /// Named ClickEvent so it does not hide the Control.Click event inherited through AxHost.
        /// </summary>
        public event EventHandler ClickEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.clickEvent = (EventHandler) Delegate.Combine(this.clickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.clickEvent = (EventHandler) Delegate.Remove(this.clickEvent, value);
            }
        }
    }
}
