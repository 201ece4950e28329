/*
 * Gives C# code one type per control to create and hold. Each empty interface joins a methods
 * interface and an event interface. Because each is ComImport with a CoClass attribute, an
 * expression such as new ActiveMail() compiles to creating the named class and yields it typed as
 * the interface.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// This Guid is the interface id. The class id is the Guid on ActiveMailClass, and the two are
    /// not interchangeable.
    /// </summary>
    [ComImport, Guid("3091DBB1-8636-42A2-AE19-A2354723ADCB"), CoClass(typeof(ActiveMailClass))]
    public interface ActiveMail : _ActiveMail, __ActiveMail_Event
    {
    }

    [ComImport, Guid("99403A4B-5F3E-4C4F-9CFE-19C1430095E7"), CoClass(typeof(ActiveMbusClass))]
    public interface ActiveMbus : _ActiveMbus, __ActiveMbus_Event
    {
    }

    [ComImport, Guid("66C2417C-DDDD-456E-A189-CF3F666C922E"), CoClass(typeof(ActiveNTocolClass))]
    public interface ActiveNTocol : _ActiveNTocol, __ActiveNTocol_Event
    {
    }

    [ComImport, Guid("B2394FA0-69C1-49E8-A9E1-F56EA94DC641"), CoClass(typeof(AlarmSetClass))]
    public interface AlarmSet : _AlarmSet, __AlarmSet_Event
    {
    }

    [ComImport, Guid("D7F01CBA-5665-4CFE-B951-0320A522DE41"), CoClass(typeof(GaugeXClass))]
    public interface GaugeX : _GaugeX, __GaugeX_Event
    {
    }

    [ComImport, Guid("DA1C95D5-8BD7-43CE-B579-AE0EAC44FAC3"), CoClass(typeof(LedXClass))]
    public interface LedX : _LedX, __LedX_Event
    {
    }

    [ComImport, Guid("45A04AE1-53B7-4A9C-9779-4D69A6E24C3F"), CoClass(typeof(SPButtonClass))]
    public interface SPButton : _SPButton, __SPButton_Event
    {
    }

    [ComImport, Guid("38142746-23D5-4AB7-B7F2-E1FD9FE175E7"), CoClass(typeof(TrendXClass))]
    public interface TrendX : _TrendX, __TrendX_Event
    {
    }
}
