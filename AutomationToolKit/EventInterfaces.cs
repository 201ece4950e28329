/*
 * Declares the managed event interfaces for the controls' COM events. Each one uses
 * ComEventInterface to pair a source interface with an event provider class, and lists an add_ and
 * remove_ method for every event that source raises. ComVisible(false) keeps these interfaces out
 * of what COM sees, and FHidden marks them hidden in the type library.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ErrorSMTP is the only event here. Its handler type is the same one __ActiveMail_SinkHelper
    /// stores in m_ErrorSMTPDelegate.
    /// </summary>
    [ComEventInterface(typeof(__ActiveMail), typeof(__ActiveMail_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __ActiveMail_Event
    {
        /// <summary>
        /// add_ and remove_ take the same delegate type, so detaching a handler means passing a
        /// delegate equal to the one that was added.
        /// </summary>
        void add_ErrorSMTP(__ActiveMail_ErrorSMTPEventHandler value);
        void remove_ErrorSMTP(__ActiveMail_ErrorSMTPEventHandler value);
    }

    /// <summary>
    /// Five timer events, each with its own handler type. Each handler type matches a separate
    /// delegate field in __ActiveMbus_SinkHelper.
    /// </summary>
    [ComEventInterface(typeof(__ActiveMbus), typeof(__ActiveMbus_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __ActiveMbus_Event
    {
        void add_Timer1(__ActiveMbus_Timer1EventHandler value);
        void remove_Timer1(__ActiveMbus_Timer1EventHandler value);
        void add_Timer2(__ActiveMbus_Timer2EventHandler value);
        void remove_Timer2(__ActiveMbus_Timer2EventHandler value);
        void add_Timer3(__ActiveMbus_Timer3EventHandler value);
        void remove_Timer3(__ActiveMbus_Timer3EventHandler value);
        void add_Timer4(__ActiveMbus_Timer4EventHandler value);
        void remove_Timer4(__ActiveMbus_Timer4EventHandler value);
        void add_Timer5(__ActiveMbus_Timer5EventHandler value);
        void remove_Timer5(__ActiveMbus_Timer5EventHandler value);
    }

    /// <summary>
    /// Same five-timer layout as __ActiveMbus_Event, but with distinct handler types, so a handler
    /// built for one control's timer cannot be passed to the other's.
    /// </summary>
    [ComEventInterface(typeof(__ActiveNTocol), typeof(__ActiveNTocol_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __ActiveNTocol_Event
    {
        void add_Timer1(__ActiveNTocol_Timer1EventHandler value);
        void remove_Timer1(__ActiveNTocol_Timer1EventHandler value);
        void add_Timer2(__ActiveNTocol_Timer2EventHandler value);
        void remove_Timer2(__ActiveNTocol_Timer2EventHandler value);
        void add_Timer3(__ActiveNTocol_Timer3EventHandler value);
        void remove_Timer3(__ActiveNTocol_Timer3EventHandler value);
        void add_Timer4(__ActiveNTocol_Timer4EventHandler value);
        void remove_Timer4(__ActiveNTocol_Timer4EventHandler value);
        void add_Timer5(__ActiveNTocol_Timer5EventHandler value);
        void remove_Timer5(__ActiveNTocol_Timer5EventHandler value);
    }

    /// <summary>
    /// Empty because __AlarmSet declares no events. The attribute still pairs it with a provider
    /// type.
    /// </summary>
    [ComEventInterface(typeof(__AlarmSet), typeof(__AlarmSet_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __AlarmSet_Event
    {
    }

    /// <summary>
    /// GaugeX, Instrument and LCDPanel all expose UpdateSample and Click, but each uses its own
    /// delegate types, so their handlers are not interchangeable.
    /// </summary>
    [ComEventInterface(typeof(__GaugeX), typeof(__GaugeX_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __GaugeX_Event
    {
        void add_UpdateSample(__GaugeX_UpdateSampleEventHandler value);
        void remove_UpdateSample(__GaugeX_UpdateSampleEventHandler value);
        void add_Click(__GaugeX_ClickEventHandler value);
        void remove_Click(__GaugeX_ClickEventHandler value);
    }

    [ComEventInterface(typeof(__Instrument), typeof(__Instrument_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __Instrument_Event
    {
        void add_UpdateSample(__Instrument_UpdateSampleEventHandler value);
        void remove_UpdateSample(__Instrument_UpdateSampleEventHandler value);
        void add_Click(__Instrument_ClickEventHandler value);
        void remove_Click(__Instrument_ClickEventHandler value);
    }

    [ComEventInterface(typeof(__LCDPanel), typeof(__LCDPanel_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __LCDPanel_Event
    {
        void add_UpdateSample(__LCDPanel_UpdateSampleEventHandler value);
        void remove_UpdateSample(__LCDPanel_UpdateSampleEventHandler value);
        void add_Click(__LCDPanel_ClickEventHandler value);
        void remove_Click(__LCDPanel_ClickEventHandler value);
    }

    /// <summary>
    /// LedX and SPButton raise only Click.
    /// </summary>
    [ComEventInterface(typeof(__LedX), typeof(__LedX_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __LedX_Event
    {
        void add_Click(__LedX_ClickEventHandler value);
        void remove_Click(__LedX_ClickEventHandler value);
    }

    [ComEventInterface(typeof(__SPButton), typeof(__SPButton_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __SPButton_Event
    {
        void add_Click(__SPButton_ClickEventHandler value);
        void remove_Click(__SPButton_ClickEventHandler value);
    }

    /// <summary>
    /// TrendX raises PrintEvent and DblClick alongside UpdateSample. The doubled word in
    /// __TrendX_PrintEventEventHandler comes from the event itself being named PrintEvent.
    /// </summary>
    [ComEventInterface(typeof(__TrendX), typeof(__TrendX_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __TrendX_Event
    {
        void add_PrintEvent(__TrendX_PrintEventEventHandler value);
        void remove_PrintEvent(__TrendX_PrintEventEventHandler value);
        void add_UpdateSample(__TrendX_UpdateSampleEventHandler value);
        void remove_UpdateSample(__TrendX_UpdateSampleEventHandler value);
        void add_DblClick(__TrendX_DblClickEventHandler value);
        void remove_DblClick(__TrendX_DblClickEventHandler value);
    }
}
