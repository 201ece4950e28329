/*
 * Hosts an ActiveX control and exposes its PrintStart, PrintSamples and PrintStop methods. Each
 * one passes straight through to the _TrendX reference set by AttachInterfaces and throws
 * InvalidActiveXStateException while that reference is null. No event sink is connected, so the
 * wrapper raises none of the control's events.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [AxHost.ClsidAttribute("{32d12e7d-e214-46ac-9689-0b9f00b7c261}"), DesignTimeVisible(true)]
    public class AxTrendX : AxHost
    {
        private _TrendX ocx;

        public AxTrendX() : base("32d12e7d-e214-46ac-9689-0b9f00b7c261")
        {
        }

        /// <summary>
        /// One sample for each of the six series, passed by reference as the control takes them.
        /// </summary>
        public virtual void PrintSamples(ref string y1, ref string y2, ref string y3, ref string y4, ref string y5, ref string y6)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PrintSamples", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The six strings go by reference, so any change the control makes to them shows up in
            // the caller's variables after the call returns.
            this.ocx.PrintSamples(ref y1, ref y2, ref y3, ref y4, ref y5, ref y6);
        }

        public virtual void PrintStart()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PrintStart", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PrintStart();
        }

        public virtual void PrintStop()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PrintStop", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PrintStop();
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // A failed cast is swallowed and ocx stays null, so each of the three Print
                // methods then throws instead of reaching the control.
                this.ocx = (_TrendX) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }
}
