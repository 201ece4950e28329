/*
 * Receives five timer callbacks through the __ActiveNTocol interface and forwards each to the
 * matching RaiseOnTimer method on the stored AxActiveNTocol, with that object as sender and a new
 * empty EventArgs.
 */
using System;
using System.Runtime.InteropServices;
using AutomationToolKit;

namespace AxAutomationToolKit
{
    /// <summary>
    /// With ClassInterfaceType.None, COM exposes no generated class interface, only the implemented
    /// interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxActiveNTocolEventMulticaster : __ActiveNTocol
    {
        /// <summary>
        /// Not null-checked; a null parent makes every TimerN call throw NullReferenceException.
        /// </summary>
        private AxActiveNTocol parent;

        public AxActiveNTocolEventMulticaster(AxActiveNTocol parent)
        {
            this.parent = parent;
        }

        public virtual void Timer1()
        {
            EventArgs e = new EventArgs();
            // The sender is the parent rather than this multicaster, so handlers see the control
            // itself.
            parent.RaiseOnTimer1(parent, e);
        }

        public virtual void Timer2()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnTimer2(parent, e);
        }

        public virtual void Timer3()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnTimer3(parent, e);
        }

        public virtual void Timer4()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnTimer4(parent, e);
        }

        public virtual void Timer5()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnTimer5(parent, e);
        }
    }
}
