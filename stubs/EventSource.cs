// Stand-in for the controls' COM connection points. AxHost.ConnectionPointCookie advises a sink on
// a control stand-in's ConnectionPoint; the stand-in raises an event by calling the event
// interface's method on every advised sink that implements it.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    public interface IEventSource
    {
        ConnectionPoint ConnectionPoint { get; }
    }

    public class ConnectionPoint
    {
        private readonly List<object> sinks = new List<object>();

        internal void Advise(object sink)
        {
            sinks.Add(sink);
        }

        internal void Unadvise(object sink)
        {
            sinks.Remove(sink);
        }

        public void Raise<TEvents>(Action<TEvents> call) where TEvents : class
        {
            foreach (object sink in sinks.ToArray())
            {
                if (sink is TEvents events)
                    call(events);
            }
        }
    }

    /// <summary>
    /// Base of the plain control stand-ins: a double-buffered control that draws itself.
    /// </summary>
    public class EventSource : Control, IEventSource
    {
        public EventSource()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
        }

        public ConnectionPoint ConnectionPoint { get; } = new ConnectionPoint();

        protected void Raise<TEvents>(Action<TEvents> call) where TEvents : class
        {
            ConnectionPoint.Raise(call);
        }

        /// <summary>
        /// Values arrive as text written in the current culture, as VB's CStr writes them.
        /// </summary>
        protected static bool TryNumber(string text, out double number)
        {
            return double.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, out number);
        }
    }

    /// <summary>
    /// Base of the stand-ins that show a number: Value holds the text as set, and Shown the last
    /// number that Value held, which the drawing shows.
    /// </summary>
    public class NumberDisplay : EventSource
    {
        private string value = "0";

        public double Shown { get; private set; }

        public string Value
        {
            get { return value; }
            set
            {
                this.value = value;
                double number;
                if (TryNumber(value, out number))
                    Shown = number;
                Invalidate();
            }
        }
    }
}
