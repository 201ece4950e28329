/*
 * Two COM-visible display formats: numeric or date-time.
 */
namespace AutomationToolKit
{
    [System.Runtime.InteropServices.Guid("FCBC9078-9B64-497C-85F0-23E84123FC7F")]
    public enum LCDType
    {
        
        NumericFormat = 0,
        
        DateTimeFormat = 1,
    }
}
