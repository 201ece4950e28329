namespace AutomationToolKit {
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __SPButton_SinkHelper : __SPButton {
        
        /// <summary>
        /// Null means no handler is attached; Click then returns without doing anything, so an
        /// event is never an error when unsubscribed.
        /// </summary>
        public __SPButton_ClickEventHandler m_ClickDelegate;
        
        /// <summary>
        /// Connection cookie; 0 means not yet connected. It stays in this object so the sink can
        /// later be identified when it is disconnected.
        /// </summary>
        public int m_dwCookie;
        
        public void Click() {
            // The delegate is read twice, so clearing it on another thread between the check and
            // the call could throw NullReferenceException.
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
                return;
            }
        }
        
        /// <summary>
        /// Internal, so only this assembly creates sinks; every handler starts null and the cookie
        /// starts at 0.
        /// </summary>
        internal __SPButton_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ClickDelegate = null;
        }
    }
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __LCDPanel_SinkHelper : __LCDPanel {
        
        public __LCDPanel_UpdateSampleEventHandler m_UpdateSampleDelegate;
        
        public __LCDPanel_ClickEventHandler m_ClickDelegate;
        
        public int m_dwCookie;
        
        /// <summary>
        /// Any subscriber exception propagates back to the COM caller raising the event.
        /// </summary>
        public void UpdateSample() {
            if ((this.m_UpdateSampleDelegate != null)) {
                this.m_UpdateSampleDelegate();
                return;
            }
        }
        
        public void Click() {
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
                return;
            }
        }
        
        internal __LCDPanel_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_UpdateSampleDelegate = null;
            this.m_ClickDelegate = null;
        }
    }
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __GaugeX_SinkHelper : __GaugeX {
        
        public __GaugeX_UpdateSampleEventHandler m_UpdateSampleDelegate;
        
        public __GaugeX_ClickEventHandler m_ClickDelegate;
        
        public int m_dwCookie;
        
        public void UpdateSample() {
            if ((this.m_UpdateSampleDelegate != null)) {
                this.m_UpdateSampleDelegate();
                return;
            }
        }
        
        public void Click() {
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
                return;
            }
        }
        
        internal __GaugeX_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_UpdateSampleDelegate = null;
            this.m_ClickDelegate = null;
        }
    }
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __TrendX_SinkHelper : __TrendX {
        
        public __TrendX_PrintEventEventHandler m_PrintEventDelegate;
        
        public __TrendX_UpdateSampleEventHandler m_UpdateSampleDelegate;
        
        public __TrendX_DblClickEventHandler m_DblClickDelegate;
        
        public int m_dwCookie;
        
        public void PrintEvent() {
            if ((this.m_PrintEventDelegate != null)) {
                this.m_PrintEventDelegate();
                return;
            }
        }
        
        public void UpdateSample() {
            if ((this.m_UpdateSampleDelegate != null)) {
                this.m_UpdateSampleDelegate();
                return;
            }
        }
        
        public void DblClick() {
            if ((this.m_DblClickDelegate != null)) {
                this.m_DblClickDelegate();
                return;
            }
        }
        
        internal __TrendX_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_PrintEventDelegate = null;
            this.m_UpdateSampleDelegate = null;
            this.m_DblClickDelegate = null;
        }
    }
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __AlarmSet_SinkHelper : __AlarmSet {
        
        public int m_dwCookie;
        
        internal __AlarmSet_SinkHelper() {
            this.m_dwCookie = 0;
        }
    }
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __ActiveMbus_SinkHelper : __ActiveMbus {
        
        public __ActiveMbus_Timer1EventHandler m_Timer1Delegate;
        
        public __ActiveMbus_Timer2EventHandler m_Timer2Delegate;
        
        public __ActiveMbus_Timer3EventHandler m_Timer3Delegate;
        
        public __ActiveMbus_Timer4EventHandler m_Timer4Delegate;
        
        public __ActiveMbus_Timer5EventHandler m_Timer5Delegate;
        
        public int m_dwCookie;
        
        public void Timer1() {
            if ((this.m_Timer1Delegate != null)) {
                this.m_Timer1Delegate();
                return;
            }
        }
        
        public void Timer2() {
            if ((this.m_Timer2Delegate != null)) {
                this.m_Timer2Delegate();
                return;
            }
        }
        
        public void Timer3() {
            if ((this.m_Timer3Delegate != null)) {
                this.m_Timer3Delegate();
                return;
            }
        }
        
        public void Timer4() {
            if ((this.m_Timer4Delegate != null)) {
                this.m_Timer4Delegate();
                return;
            }
        }
        
        public void Timer5() {
            if ((this.m_Timer5Delegate != null)) {
                this.m_Timer5Delegate();
                return;
            }
        }
        
        /// <summary>
        /// The explicit resets match the field defaults, so a fresh sink is always unconnected with
        /// no handlers.
        /// </summary>
        internal __ActiveMbus_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_Timer1Delegate = null;
            this.m_Timer2Delegate = null;
            this.m_Timer3Delegate = null;
            this.m_Timer4Delegate = null;
            this.m_Timer5Delegate = null;
        }
    }
}
