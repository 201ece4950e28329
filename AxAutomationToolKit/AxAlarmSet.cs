/*
 * Hosts the ActiveX control with this CLSID in a form, with no properties or methods of its own.
 * AttachInterfaces casts the hosted object to _AlarmSet, and CreateSink uses that reference to
 * connect an AxAlarmSetEventMulticaster, which defines no callback methods, so this wrapper raises
 * no events. DetachSink disconnects the sink.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [AxHost.ClsidAttribute("{7e6f38a3-3ae0-48fb-84ae-d9813055bf12}"), DesignTimeVisible(true)]
    public class AxAlarmSet : AxHost
    {
        private _AlarmSet ocx;
        private AxAlarmSetEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;

        public AxAlarmSet() : base("7e6f38a3-3ae0-48fb-84ae-d9813055bf12")
        {
        }

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxAlarmSetEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(__AlarmSet));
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
                this.ocx = (_AlarmSet) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }
}
