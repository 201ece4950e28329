/*
 * Hosts an ActiveX control in a form and exposes only a string Value property, which is passed
 * straight through to the control. The _Instrument reference that Value uses is set in
 * AttachInterfaces. Until that cast succeeds, both get and set throw InvalidActiveXStateException
 * instead of reaching the control.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [AxHost.ClsidAttribute("{3d1b4da4-9faa-4158-9ed9-0a63fb8a44d8}"), DesignTimeVisible(true)]
    public class AxInstrument : AxHost
    {
        private _Instrument ocx;

        public AxInstrument() : base("3d1b4da4-9faa-4158-9ed9-0a63fb8a44d8")
        {
        }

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

        protected override void AttachInterfaces()
        {
            try
            {
                // If the hosted object does not implement _Instrument, the exception is swallowed
                // and ocx stays null, so every later Value access throws.
                this.ocx = (_Instrument) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }
}
