namespace AutomationToolKit {
    using System.Runtime.InteropServices;
    /// <summary>
    /// Receives the component's events and forwards each one to its delegate field.
    /// ClassInterfaceType.None exposes only the implemented event interface to COM, so calls arrive
    /// through that interface's methods.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __Instrument_SinkHelper : __Instrument {
        /// <summary>
        /// Starts at 0 and is never set in this class. It must hold whatever identifies the
        /// connection so that the same value can later end the subscription.
        /// </summary>
        public int m_dwCookie;
        public __Instrument_UpdateSampleEventHandler m_UpdateSampleDelegate;
        public void UpdateSample() {
            // A null delegate means nothing is subscribed. The event is then dropped instead of
            // throwing back into the COM caller.
            this.m_UpdateSampleDelegate?.Invoke();
        }
        public __Instrument_ClickEventHandler m_ClickDelegate;
        public void Click() {
            this.m_ClickDelegate?.Invoke();
        }
        internal __Instrument_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_UpdateSampleDelegate = null;
            this.m_ClickDelegate = null;
        }
    }
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __ActiveMail_SinkHelper : __ActiveMail {
        public int m_dwCookie;
        public __ActiveMail_ErrorSMTPEventHandler m_ErrorSMTPDelegate;
        public void ErrorSMTP() {
            this.m_ErrorSMTPDelegate?.Invoke();
        }
        internal __ActiveMail_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ErrorSMTPDelegate = null;
        }
    }
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __ActiveNTocol_SinkHelper : __ActiveNTocol {
        public int m_dwCookie;
        public __ActiveNTocol_Timer1EventHandler m_Timer1Delegate;
        public void Timer1() {
            this.m_Timer1Delegate?.Invoke();
        }
        public __ActiveNTocol_Timer2EventHandler m_Timer2Delegate;
        public void Timer2() {
            this.m_Timer2Delegate?.Invoke();
        }
        public __ActiveNTocol_Timer3EventHandler m_Timer3Delegate;
        public void Timer3() {
            this.m_Timer3Delegate?.Invoke();
        }
        public __ActiveNTocol_Timer4EventHandler m_Timer4Delegate;
        public void Timer4() {
            this.m_Timer4Delegate?.Invoke();
        }
        public __ActiveNTocol_Timer5EventHandler m_Timer5Delegate;
        public void Timer5() {
            this.m_Timer5Delegate?.Invoke();
        }
        /// <summary>
        /// All five timer delegates start null, so a tick for any timer that has no handler is
        /// silently ignored.
        /// </summary>
        internal __ActiveNTocol_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_Timer1Delegate = null;
            this.m_Timer2Delegate = null;
            this.m_Timer3Delegate = null;
            this.m_Timer4Delegate = null;
            this.m_Timer5Delegate = null;
        }
    }
}
