/*
 * Relays five timer callbacks from the __ActiveMbus interface to the owning AxActiveMbus, calling
 * its matching RaiseOnTimer method with the owner as sender and a new empty EventArgs.
 */
using System.Runtime.InteropServices;

namespace AxAutomationToolKit
{
    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the implemented interface's members and no
    /// generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxActiveMbusEventMulticaster : AutomationToolKit.__ActiveMbus
    {
        private AxActiveMbus parent;

        public AxActiveMbusEventMulticaster(AxActiveMbus parent)
        {
            this.parent = parent;
        }

        public virtual void Timer1()
        {
            System.EventArgs e = new System.EventArgs();
            // The owner, not this relay object, is passed as sender, so handlers receive the
            // control itself.
            this.parent.RaiseOnTimer1(parent, e);
        }

        public virtual void Timer2()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnTimer2(parent, e);
        }

        public virtual void Timer3()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnTimer3(parent, e);
        }

        public virtual void Timer4()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnTimer4(parent, e);
        }

        public virtual void Timer5()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnTimer5(parent, e);
        }

    }
}
