/*
 * Turns callbacks on the __SPButton, __LCDPanel, __GaugeX, __TrendX, __AlarmSet, __ActiveMbus,
 * __LedX, __Instrument, __ActiveMail and __ActiveNTocol interfaces into calls on .NET delegates.
 * Each sealed class implements one of these interfaces. Each interface method it defines checks a
 * public delegate field of the same name and invokes it with no arguments, or does nothing when
 * the field is null. Only code in this assembly can call the internal constructors, which start
 * every helper with no handlers and m_dwCookie at 0. The attributes stop a class interface from
 * being generated and mark each type hidden in the type library.
 */
namespace AutomationToolKit {
    using System.Runtime.InteropServices;
    /// <summary>
    /// Forwards __SPButton's Click to m_ClickDelegate. With ClassInterfaceType.None, COM callers
    /// reach the object only through the interfaces it implements.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __SPButton_SinkHelper : __SPButton {
        
        /// <summary>
        /// The field is public so the code that wires up the sink can assign it. Assigning replaces
        /// any earlier handler, while a multicast delegate combined with + can carry several.
        /// </summary>
        public __SPButton_ClickEventHandler m_ClickDelegate;
        
        /// <summary>
        /// This class only sets this to 0 and never reads it, so it holds whatever value outside
        /// code stores in it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// If no handler is assigned, Click returns with no effect. An exception thrown by the
        /// handler propagates to whoever called Click.
        /// </summary>
        public void Click() {
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
                return;
            }
        }
        
        /// <summary>
        /// The explicit zero and nulls match the field defaults, so a new sink handles nothing
        /// until its delegates are assigned.
        /// </summary>
        internal __SPButton_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ClickDelegate = null;
        }
    }
    
    /// <summary>
    /// Two events, each with its own field, so assigning m_ClickDelegate never changes how
    /// UpdateSample behaves.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __LCDPanel_SinkHelper : __LCDPanel {
        
        public __LCDPanel_UpdateSampleEventHandler m_UpdateSampleDelegate;
        
        public __LCDPanel_ClickEventHandler m_ClickDelegate;
        
        public int m_dwCookie;
        
        /// <summary>
        /// This uses the same null check as Click, so a sink with only m_ClickDelegate set ignores
        /// UpdateSample calls.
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
    
    /// <summary>
    /// Same shape as __LCDPanel_SinkHelper: UpdateSample and Click each forward to their own
    /// delegate.
    /// </summary>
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
    
    /// <summary>
    /// Handles three __TrendX callbacks: PrintEvent, UpdateSample and DblClick. There is no
    /// single-click method here.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __TrendX_SinkHelper : __TrendX {
        
        public __TrendX_PrintEventEventHandler m_PrintEventDelegate;
        
        public __TrendX_UpdateSampleEventHandler m_UpdateSampleDelegate;
        
        public __TrendX_DblClickEventHandler m_DblClickDelegate;
        
        public int m_dwCookie;
        
        /// <summary>
        /// The method is named PrintEvent and its field is m_PrintEventDelegate, so the delegate
        /// type carries the doubled EventEventHandler suffix.
        /// </summary>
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
        
        /// <summary>
        /// Runs only m_DblClickDelegate. A sink set up with just UpdateSample or PrintEvent
        /// handlers turns this call into a no-op.
        /// </summary>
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
    
    /// <summary>
    /// Declares no handler fields or methods, so an instance holds only the cookie.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __AlarmSet_SinkHelper : __AlarmSet {
        
        public int m_dwCookie;
        
        internal __AlarmSet_SinkHelper() {
            this.m_dwCookie = 0;
        }
    }
    
    /// <summary>
    /// Timer1 through Timer5 are independent. For example, a call to Timer3 when only
    /// m_Timer1Delegate is set does nothing.
    /// </summary>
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
        /// All five timer delegates start null, so none of the timer calls has an effect until its
        /// own field is assigned.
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
    
    /// <summary>
    /// Same Click forwarding as __SPButton_SinkHelper. Both attributes are written on one line in
    /// short form, with the same meaning as above.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden), System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __LedX_SinkHelper : AutomationToolKit.__LedX {
        public AutomationToolKit.__LedX_ClickEventHandler m_ClickDelegate;
        
        public int m_dwCookie;
        
        /// <summary>
        /// Without a trailing return the result matches the other Click methods: the handler runs
        /// once, or nothing happens if it is null.
        /// </summary>
        public void Click() {
            if (m_ClickDelegate != null) {
                m_ClickDelegate();
            }
        }
        
        internal __LedX_SinkHelper() {
            m_dwCookie = 0;
            m_ClickDelegate = null;
        }
    }
    
    /// <summary>
    /// Uses the same attributes in reverse order. Attribute order has no effect on the result.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __Instrument_SinkHelper : __Instrument {
        public int m_dwCookie;
        public __Instrument_UpdateSampleEventHandler m_UpdateSampleDelegate;
        public void UpdateSample() {
            // ?.Invoke reads the field once and calls it only when it is non-null, giving the same
            // no-op on null as the explicit checks above.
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
    /// <summary>
    /// Holds a single handler, for ErrorSMTP.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __ActiveMail_SinkHelper : __ActiveMail {
        public int m_dwCookie;
        public __ActiveMail_ErrorSMTPEventHandler m_ErrorSMTPDelegate;
        public void ErrorSMTP() {
            // When no handler is assigned, an ErrorSMTP call is dropped without any trace.
            this.m_ErrorSMTPDelegate?.Invoke();
        }
        internal __ActiveMail_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ErrorSMTPDelegate = null;
        }
    }
    /// <summary>
    /// Same five independent timer callbacks as __ActiveMbus_SinkHelper, but each field is declared
    /// next to the method that reads it.
    /// </summary>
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
        /// Resets the cookie and all five timer fields, matching __ActiveMbus_SinkHelper's
        /// constructor.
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
