/*
 * Receives the hosted control's UpdateSample and Click callbacks through the __LCDPanel interface.
 * Each callback is passed, with new EventArgs, to the matching Raise method on the AxLCDPanel this
 * sink was created for.
 */
namespace AxAutomationToolKit {
    
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxLCDPanelEventMulticaster : AutomationToolKit.__LCDPanel {
        
        private AxLCDPanel parent;
        
        public AxLCDPanelEventMulticaster(AxLCDPanel parent) {
            this.parent = parent;
        }
        
        public virtual void UpdateSample() {
            System.EventArgs e = new System.EventArgs();
            // Sender is the wrapper, not this sink, so handlers see the control they subscribed
            // to.
            this.parent.RaiseOnUpdateSample(this.parent, e);
        }
        
        /// <summary>
        /// The control's Click callback surfaces as ClickEvent on the wrapper, with the wrapper as
        /// sender.
        /// </summary>
        public virtual void Click() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnClickEvent(this.parent, e);
        }
    }
}
