using System.ComponentModel;
using System.Windows.Forms;

namespace AxAutomationToolKit.Tests
{
    /// <summary>
    /// Puts a wrapper on a form the way the designer code does: BeginInit, Controls.Add, EndInit.
    /// </summary>
    static class Hosting
    {
        public static T Host<T>(Form form) where T : Control, ISupportInitialize, new()
        {
            var host = new T();
            host.BeginInit();
            form.Controls.Add(host);
            host.EndInit();
            return host;
        }
    }
}
