namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dial instrument interface; the value is carried as text.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10d0), Guid("C8D21629-4EA6-40E3-8CDB-40B9F8F56E84")]
    public interface _Instrument
    {
        [DispId(0x68030000)]
        string Value { get; set; }
    }
}
