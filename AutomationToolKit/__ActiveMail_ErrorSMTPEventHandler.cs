/*
 * Declares a parameterless void delegate whose signature matches the ErrorSMTP method.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __ActiveMail_ErrorSMTPEventHandler();
}
