namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// LCD panel interface; the value is carried as text.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10d0), Guid("0D899315-52E5-44B3-9049-E169EFBC61A9")]
    public interface _LCDPanel
    {
        [DispId(0x68030000)]
        string Value { get; set; }
    }
}
