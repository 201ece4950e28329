/*
 * A sink for the __AlarmSet event interface, which declares no events, so it only keeps its parent
 * AxAlarmSet and forwards nothing.
 */
namespace AxAutomationToolKit {
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxAlarmSetEventMulticaster : AutomationToolKit.__AlarmSet {
        
        private AxAlarmSet parent;
        
        public AxAlarmSetEventMulticaster(AxAlarmSet parent) {
            this.parent = parent;
        }
    }
}
