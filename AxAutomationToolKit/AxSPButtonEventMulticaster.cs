using System;
using System.Runtime.InteropServices;
using AutomationToolKit;

namespace AxAutomationToolKit
{
    /// <summary>
    /// No class interface is generated, so COM reaches this sink only through the __SPButton
    /// interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxSPButtonEventMulticaster : __SPButton
    {
        private AxSPButton parent;

        public AxSPButtonEventMulticaster(AxSPButton parent)
        {
            this.parent = parent;
        }

        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }
    }
}
