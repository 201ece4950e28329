namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Alarm panel event source. It declares no events, so its sinks receive nothing.
    /// </summary>
    [Guid("6487E682-9576-496E-B998-B0957D698587"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), ComImport]
    public interface __AlarmSet
    {
    }
}
