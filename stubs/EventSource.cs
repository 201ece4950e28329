// Base of the control stand-ins: the connection point that AxHost.ConnectionPointCookie advises
// sinks on. A stand-in raises an event by calling the event interface's method on every advised
// sink that implements it.
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    public class EventSource : Control
    {
        private readonly List<object> sinks = new List<object>();

        public EventSource()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
        }

        internal void Advise(object sink)
        {
            sinks.Add(sink);
        }

        internal void Unadvise(object sink)
        {
            sinks.Remove(sink);
        }

        protected void Raise<TEvents>(Action<TEvents> call) where TEvents : class
        {
            foreach (object sink in sinks.ToArray())
            {
                if (sink is TEvents events)
                    call(events);
            }
        }
    }
}
