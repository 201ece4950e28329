/*
 * Hosts an ActiveX control in a form and forwards a single string Value property to it; no event
 * sink is connected. AttachInterfaces stores the hosted object cast to _GaugeX. Value reads and
 * writes through that reference and throws InvalidActiveXStateException while it is null, that is,
 * before the control is created or after a failed cast.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [AxHost.ClsidAttribute("{b27b0c80-df1a-4304-a40b-41b05dd3396c}"), DesignTimeVisible(true)]
    public class AxGaugeX : AxHost
    {
        private _GaugeX ocx;

        public AxGaugeX() : base("b27b0c80-df1a-4304-a40b-41b05dd3396c")
        {
        }

        /// <summary>
        /// Hidden keeps the designer from writing Value into generated form code, so it has to be
        /// set in code at run time.
        /// </summary>
        [DispId(0x68030014), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (_GaugeX) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }
}
