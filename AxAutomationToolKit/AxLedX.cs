/*
 * Hosts an ActiveX control and exposes two commands, LedOn and LedOff, that call straight through
 * to it; no events or properties are forwarded. Both throw InvalidActiveXStateException while ocx
 * is null. That holds until AttachInterfaces has cast the hosted object to _LedX, and stays so if
 * the cast failed.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [AxHost.ClsidAttribute("{ee47baab-319b-413b-8d69-ed4a4ad03581}"), DesignTimeVisible(true)]
    public class AxLedX : AxHost
    {
        private _LedX ocx;

        public AxLedX() : base("ee47baab-319b-413b-8d69-ed4a4ad03581")
        {
        }

        public virtual void LedOn()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LedOn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LedOn();
        }

        public virtual void LedOff()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LedOff", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LedOff();
        }

        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (_LedX) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }
}
