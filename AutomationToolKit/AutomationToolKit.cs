/*
 * Connects .NET event subscriptions to COM connection points for four event sources. Each provider
 * holds the source object as an IConnectionPointContainer. On the first add_ call it looks up one
 * connection point, then advises one new sink helper per subscribed delegate and keeps each helper
 * with its cookie in a shared list. The remove_ methods find the first helper holding an equal
 * delegate and unadvise it by cookie; when that empties the list, the connection point is
 * released, so a later add starts again with Init. Dispose runs the destructor body, which
 * unadvises whatever remains, and every one of these steps runs under a lock on the provider
 * instance.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;

namespace AutomationToolKit
{
    internal sealed partial class __ActiveMbus_EventProvider : __ActiveMbus_Event, IDisposable
    {
        /// <summary>
        /// The source object cast to the container interface. It is set once by the constructor and
        /// read only by Init, which runs again each time the connection has been torn down.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per subscription, for all five Timer events together, in the order
        /// they were added. It is null until the first add and becomes null again after the last
        /// removal or cleanup, which is why remove checks it before reading Count.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no sink is advised. Each add tests it to decide whether Init must run, and
        /// remove and cleanup set it back to null after releasing it.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point for this provider's event interface and starts an empty
        /// helper list. It is called only under the lock, from an add method that found
        /// m_ConnectionPoint null, so both fields become non-null together.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // These 16 bytes form the interface id passed to FindConnectionPoint; each provider
            // below uses its own id.
            Guid riid = new Guid(new byte[] { 0x27, 0xd7, 0x5d, 0xf9, 0x37, 0xd4, 0xe8, 0x44, 0xba, 0x7b, 0x18, 0xb2, 0x8a, 0xa5, 0x9b, 10 });
            // The ComTypes FindConnectionPoint returns no HRESULT, so a failed lookup surfaces as
            // an exception. The two fields are then left as they were, and the next add tries Init
            // again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Subscribes a Timer1 handler by advising a new sink helper on the shared connection
        /// point. Every call makes a separate connection, even for a delegate already subscribed,
        /// so adding the same handler twice leaves two helpers, and two removes are needed to drop
        /// both.
        /// </summary>
        public void add_Timer1(__ActiveMbus_Timer1EventHandler value)
        {
            // The provider instance is the lock object shared by every add and remove and by the
            // destructor, so the list, the cookies and the connection point always change
            // together.
            Monitor.Enter(this);
            try
            {
                // This is the first subscription, or the first since the connection was released:
                // fetch the connection point and a fresh list.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveMbus_SinkHelper helper = new __ActiveMbus_SinkHelper();
                int pdwCookie = 0;
                // Advise registers the helper with the source and returns the cookie that
                // identifies this connection. If it throws, the helper never reaches the list, and
                // finally still releases the lock.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only this event's delegate field is set on the new helper; the remove methods
                // for the other Timer events tell helpers apart by which field holds a delegate.
                helper.m_Timer1Delegate = value;
                // The helper is listed so that remove can find it by its delegate and the
                // destructor can unadvise it by its cookie.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Drops one Timer1 subscription: it scans the shared list for the first helper whose
        /// Timer1 delegate equals value, removes it and unadvises it by its cookie. A null value,
        /// or a handler that was never added, matches nothing, and the call then changes nothing.
        /// </summary>
        public void remove_Timer1(__ActiveMbus_Timer1EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                // The list is null when nothing was ever added or after the last subscription was
                // removed; in that case there is nothing to unadvise.
                if (this.m_aEventSinkHelpers != null)
                {
                    // count is read before any removal. The count <= 1 test below depends on it
                    // being the list size from before RemoveAt.
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveMbus_SinkHelper helper = (__ActiveMbus_SinkHelper)this.m_aEventSinkHelpers[index];
                            // Helpers added for Timer2 to Timer5 share this list, and the null
                            // test passes over them. Delegate Equals compares target and method,
                            // so a new delegate built from the same method and object still
                            // matches.
                            if ((helper.m_Timer1Delegate != null) && helper.m_Timer1Delegate.Equals(value))
                            {
                                // The helper leaves the list before Unadvise runs, so an exception
                                // from Unadvise still leaves it out of the list.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Because count is the size before RemoveAt, count <= 1 means the
                                // list is now empty. Example: with helpers [A, B], removing B sees
                                // count 2 and keeps the connection; removing A next sees count 1
                                // and releases it. All five events share the list, so a Timer2
                                // subscription keeps the connection alive after the last Timer1
                                // one is gone.
                                if (count <= 1)
                                {
                                    // Releasing the point and nulling both fields returns the
                                    // provider to its starting state, so a later add runs Init
                                    // again.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Only the first match is removed. Leaving here also stops index
                                // from running past the shortened list.
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_Timer1, but the handler goes into the Timer2 field; the helper joins
        /// the list shared with the other four Timer events.
        /// </summary>
        public void add_Timer2(__ActiveMbus_Timer2EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveMbus_SinkHelper helper = new __ActiveMbus_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer2Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same scan as remove_Timer1, matching on the Timer2 field. The connection is released
        /// only when this removal empties the shared list, whichever events the other helpers
        /// serve.
        /// </summary>
        public void remove_Timer2(__ActiveMbus_Timer2EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveMbus_SinkHelper helper = (__ActiveMbus_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer2Delegate != null) && helper.m_Timer2Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_Timer1, storing the handler in the Timer3 field of its own helper.
        /// </summary>
        public void add_Timer3(__ActiveMbus_Timer3EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveMbus_SinkHelper helper = new __ActiveMbus_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer3Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches on the Timer3 field only; helpers for other events stay advised and keep the
        /// list non-empty.
        /// </summary>
        public void remove_Timer3(__ActiveMbus_Timer3EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveMbus_SinkHelper helper = (__ActiveMbus_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer3Delegate != null) && helper.m_Timer3Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_Timer1, with the handler stored in the Timer4 field.
        /// </summary>
        public void add_Timer4(__ActiveMbus_Timer4EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveMbus_SinkHelper helper = new __ActiveMbus_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer4Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first helper holding an equal Timer4 delegate; a second identical
        /// subscription needs a second call.
        /// </summary>
        public void remove_Timer4(__ActiveMbus_Timer4EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveMbus_SinkHelper helper = (__ActiveMbus_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer4Delegate != null) && helper.m_Timer4Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_Timer1, with the handler stored in the Timer5 field.
        /// </summary>
        public void add_Timer5(__ActiveMbus_Timer5EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveMbus_SinkHelper helper = new __ActiveMbus_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer5Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches on the Timer5 field, with the same release rule: the connection point goes only
        /// when the list empties.
        /// </summary>
        public void remove_Timer5(__ActiveMbus_Timer5EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveMbus_SinkHelper helper = (__ActiveMbus_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer5Delegate != null) && helper.m_Timer5Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only casts the source object to IConnectionPointContainer, which throws
        /// InvalidCastException when the object does not implement it. No connection point is
        /// fetched until the first add.
        /// </summary>
        public __ActiveMbus_EventProvider(object RCWofSourceInterface)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWofSourceInterface;
        }

        /// <summary>
        /// Unadvises every sink still connected and releases the connection point. Dispose runs
        /// this; the collector runs it for a provider that was never disposed.
        /// </summary>
        ~__ActiveMbus_EventProvider()
        {
            // Takes the same lock as add and remove. When Dispose runs this body on a caller's
            // thread, it waits for any subscription change already in progress.
            Monitor.Enter(this);
            // An exception from any step below ends the cleanup at that step and is discarded, so
            // it never escapes the destructor or Dispose.
            try
            {
                // The connection point is null when nothing is subscribed or cleanup already ran,
                // so running this body a second time does nothing.
                if (this.m_ConnectionPoint != null)
                {
                    // Every remaining helper, whichever Timer event it serves, is unadvised by its
                    // cookie before the connection point itself is released.
                    foreach (__ActiveMbus_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    // After this release and the nulling below, the fields look as they did before
                    // the first add.
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs the destructor body at once, then takes the object off the finalization queue.
        /// </summary>
        public void Dispose()
        {
            // Object.Finalize is protected, so it is reached through reflection. Invoking that
            // virtual method on this instance dispatches to this class's destructor.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // Stops the collector from running the destructor again; a second run would find
            // m_ConnectionPoint null and do nothing anyway.
            GC.SuppressFinalize(this);
        }
    }

    internal sealed partial class __ActiveMail_EventProvider : __ActiveMail_Event, IDisposable
    {
        /// <summary>
        /// The source object, used only by Init to look up the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Helpers for ErrorSMTP subscriptions, the only event this provider handles. The list is
        /// null before the first add and after the last removal.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means disconnected; add calls Init whenever it finds null here.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point for this provider's own interface id and starts an empty
        /// list, under the caller's lock.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            Guid riid = new Guid(new byte[] { 0x39, 0x2e, 0x87, 0x99, 0x1c, 180, 0x15, 0x49, 0x9a, 0x8f, 0x87, 0x31, 0x8f, 0x75, 0x8e, 0x5e });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Advises a new helper for each ErrorSMTP handler under the instance lock, first fetching
        /// the connection point if none is held.
        /// </summary>
        public void add_ErrorSMTP(__ActiveMail_ErrorSMTPEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveMail_SinkHelper helper = new __ActiveMail_SinkHelper();
                int pdwCookie = 0;
                // The cookie returned here is the only handle that remove and the destructor have
                // for ending this connection.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_ErrorSMTPDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first helper whose ErrorSMTP delegate equals value. With one event per
        /// provider, every helper in the list is a candidate, and removing the last one releases
        /// the connection point.
        /// </summary>
        public void remove_ErrorSMTP(__ActiveMail_ErrorSMTPEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveMail_SinkHelper helper = (__ActiveMail_SinkHelper)this.m_aEventSinkHelpers[index];
                            // The null check skips helpers whose delegate field is unset. A null
                            // or unmatched value leaves the list and the connection unchanged.
                            if ((helper.m_ErrorSMTPDelegate != null) && helper.m_ErrorSMTPDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: after three subscriptions, removes see count 3, then 2,
                                // then 1; only the third releases the connection.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Casting here makes a source that is not a connection point container fail at
        /// construction rather than at the first subscription.
        /// </summary>
        public __ActiveMail_EventProvider(object RCWofSourceInterface)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWofSourceInterface;
        }

        /// <summary>
        /// Unadvises every sink still connected and releases the connection point. Dispose runs
        /// this; the collector runs it for a provider that was never disposed.
        /// </summary>
        ~__ActiveMail_EventProvider()
        {
            // Under the lock, unadvises each remaining helper, releases the connection point and
            // clears both fields; a second run finds nothing to do.
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint != null)
                {
                    // Each cookie saved by add_ErrorSMTP is handed back to the source here.
                    foreach (__ActiveMail_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Gives callers a prompt way to run the same cleanup as the destructor.
        /// </summary>
        public void Dispose()
        {
            // Invoking the base Finalize on this instance reaches the destructor above, since the
            // call dispatches virtually.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    internal sealed partial class __ActiveNTocol_EventProvider : __ActiveNTocol_Event, IDisposable
    {
        /// <summary>
        /// The source object, read only by Init.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by all five Timer subscriptions on this provider; null until the first add and
        /// again after the last removal.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until an add needs it, and null again after release; each add tests it before
        /// advising.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Fetches this provider's connection point by its own interface id and starts an empty
        /// helper list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            Guid riid = new Guid(new byte[] {
                0x3b, 0x41, 2, 0x9f, 0x7f, 0x7b, 90, 0x4f, 0x84, 0x9e, 240, 0xad, 0x67,
                0xeb, 0x33, 0x18
             });
            // A lookup failure throws out of Init, before either field is assigned.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Same pattern as the Mbus provider's add_Timer1, using this provider's connection point
        /// and helper type.
        /// </summary>
        public void add_Timer1(__ActiveNTocol_Timer1EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveNTocol_SinkHelper helper = new __ActiveNTocol_SinkHelper();
                int pdwCookie = 0;
                // Advise returns the cookie that later identifies this connection to Unadvise.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer1Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans for the first helper with an equal Timer1 delegate; a null list or no match leaves
        /// everything unchanged.
        /// </summary>
        public void remove_Timer1(__ActiveNTocol_Timer1EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveNTocol_SinkHelper helper = (__ActiveNTocol_SinkHelper)this.m_aEventSinkHelpers[index];
                            // Helpers for the other four Timer events have their own fields set
                            // and are passed over by this test.
                            if ((helper.m_Timer1Delegate != null) && helper.m_Timer1Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // count is the size before removal, so 1 here means the list just
                                // became empty and the connection point can go.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_Timer1, storing the handler in the Timer2 field.
        /// </summary>
        public void add_Timer2(__ActiveNTocol_Timer2EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveNTocol_SinkHelper helper = new __ActiveNTocol_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer2Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches on the Timer2 field; only the removal that empties the list releases the
        /// connection point.
        /// </summary>
        public void remove_Timer2(__ActiveNTocol_Timer2EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveNTocol_SinkHelper helper = (__ActiveNTocol_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer2Delegate != null) && helper.m_Timer2Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_Timer1, storing the handler in the Timer3 field.
        /// </summary>
        public void add_Timer3(__ActiveNTocol_Timer3EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveNTocol_SinkHelper helper = new __ActiveNTocol_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer3Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches on the Timer3 field, removing the first equal entry and stopping.
        /// </summary>
        public void remove_Timer3(__ActiveNTocol_Timer3EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveNTocol_SinkHelper helper = (__ActiveNTocol_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer3Delegate != null) && helper.m_Timer3Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_Timer1, storing the handler in the Timer4 field.
        /// </summary>
        public void add_Timer4(__ActiveNTocol_Timer4EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveNTocol_SinkHelper helper = new __ActiveNTocol_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer4Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches on the Timer4 field; duplicate subscriptions are removed one per call.
        /// </summary>
        public void remove_Timer4(__ActiveNTocol_Timer4EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveNTocol_SinkHelper helper = (__ActiveNTocol_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer4Delegate != null) && helper.m_Timer4Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_Timer1, storing the handler in the Timer5 field.
        /// </summary>
        public void add_Timer5(__ActiveNTocol_Timer5EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ActiveNTocol_SinkHelper helper = new __ActiveNTocol_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_Timer5Delegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches on the Timer5 field, with the same release rule on the last removal.
        /// </summary>
        public void remove_Timer5(__ActiveNTocol_Timer5EventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __ActiveNTocol_SinkHelper helper = (__ActiveNTocol_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_Timer5Delegate != null) && helper.m_Timer5Delegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Casts only; the connection point is looked up lazily by Init.
        /// </summary>
        public __ActiveNTocol_EventProvider(object RCWofSourceInterface)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWofSourceInterface;
        }

        /// <summary>
        /// Unadvises every sink still connected and releases the connection point. Dispose runs
        /// this; the collector runs it for a provider that was never disposed.
        /// </summary>
        ~__ActiveNTocol_EventProvider()
        {
            // Same lock as add and remove, so cleanup never overlaps a subscription change.
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint != null)
                {
                    // Unadvises every remaining helper by cookie, whichever event it serves.
                    foreach (__ActiveNTocol_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    // Released last, after every cookie has been unadvised through it.
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs the destructor body now and suppresses the later finalizer run.
        /// </summary>
        public void Dispose()
        {
            // The reflected base Finalize dispatches to this class's destructor.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    internal sealed partial class __Instrument_EventProvider : __Instrument_Event, IDisposable
    {
        /// <summary>
        /// The source object, consulted only by Init.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds helpers for both UpdateSample and Click subscriptions together, so one event's
        /// helpers keep the connection alive while the other's are removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means disconnected; both add methods call Init when they see it.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Fetches this provider's connection point by its interface id and starts an empty list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            Guid riid = new Guid(new byte[] { 70, 0xae, 0x74, 0x58, 230, 140, 0xa5, 0x44, 0x85, 140, 0x56, 0xc6, 0x3b, 0x55, 0xec, 170 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Advises a new helper holding only the UpdateSample delegate, first connecting if needed.
        /// </summary>
        public void add_UpdateSample(__Instrument_UpdateSampleEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Instrument_SinkHelper helper = new __Instrument_SinkHelper();
                int pdwCookie = 0;
                // If Advise throws, the helper is never listed, and the finally block still
                // releases the lock.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_UpdateSampleDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first helper whose UpdateSample delegate equals value; helpers that hold
        /// Click delegates are skipped.
        /// </summary>
        public void remove_UpdateSample(__Instrument_UpdateSampleEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __Instrument_SinkHelper helper = (__Instrument_SinkHelper)this.m_aEventSinkHelpers[index];
                            // A null or unmatched value finds nothing, and the call changes
                            // nothing.
                            if ((helper.m_UpdateSampleDelegate != null) && helper.m_UpdateSampleDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: one UpdateSample and one Click subscription make count
                                // 2, so removing UpdateSample keeps the connection; removing Click
                                // then sees count 1 and releases it.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same as add_UpdateSample, storing the handler in the Click field.
        /// </summary>
        public void add_Click(__Instrument_ClickEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Instrument_SinkHelper helper = new __Instrument_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_ClickDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first helper whose Click delegate equals value, then stops.
        /// </summary>
        public void remove_Click(__Instrument_ClickEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                int count;
                int index;
                if (this.m_aEventSinkHelpers != null)
                {
                    count = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            __Instrument_SinkHelper helper = (__Instrument_SinkHelper)this.m_aEventSinkHelpers[index];
                            // Equality compares target and method, so an equivalent delegate built
                            // anew still matches.
                            if ((helper.m_ClickDelegate != null) && helper.m_ClickDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A count of 1 before removal means the list is now empty;
                                // releasing resets the provider for a later add.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Casts the source to the container interface; an object without it throws here.
        /// </summary>
        public __Instrument_EventProvider(object RCWofSourceInterface)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWofSourceInterface;
        }

        /// <summary>
        /// Unadvises every sink still connected and releases the connection point. Dispose runs
        /// this; the collector runs it for a provider that was never disposed.
        /// </summary>
        ~__Instrument_EventProvider()
        {
            // Same lock as add and remove; cleanup waits for any subscription change in progress.
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint != null)
                {
                    // Every remaining helper, for either event, is unadvised by its cookie.
                    foreach (__Instrument_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    // Released after the loop, then both fields are cleared so a repeated run does
                    // nothing.
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs the destructor body at once, then stops the collector from running it again.
        /// </summary>
        public void Dispose()
        {
            // Reaches the protected Finalize through reflection; the virtual call lands in this
            // class's destructor.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
