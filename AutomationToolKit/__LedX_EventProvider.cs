/*
 * Connects event handlers to a COM object's connection point and disconnects them again. Each
 * added Click handler gets its own sink helper, advised separately and kept with its cookie in a
 * list. The connection point is looked up lazily on the first add. It is released when the last
 * helper is removed, or during cleanup. All of this state is guarded by locking on the provider
 * instance.
 */
using System;
using System.Runtime.InteropServices;
using System.Threading;
using System.Reflection;
using System.Collections;                        

namespace AutomationToolKit
{
    internal sealed partial class __LedX_EventProvider : __LedX_Event, IDisposable
    {
        /// <summary>
        /// A null value means no sink is connected; add_Click uses this to rerun Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per added handler, each carrying the cookie needed to unadvise it.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;        

        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP;
            Guid refTypeGuid = new Guid(new byte[] {204, 236, 136, 69, 71, 196, 227, 79, 144, 150, 173, 32, 231, 7, 169, 154});

            // Asks the container for the connection point matching this interface id. The sink
            // list is recreated alongside it, so the list is null exactly when the connection
            // point is.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref refTypeGuid, out pCP);
            this.m_ConnectionPoint = pCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }  
     
        public void add_Click(__LedX_ClickEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                int cookie;
                __LedX_SinkHelper eventSinkHelper;                
                
                if (this.m_ConnectionPoint == null)
                    Init(); 
                        
                // Every call advises a new helper, so adding the same handler twice makes two
                // connections that need two removals.
                eventSinkHelper = new __LedX_SinkHelper();
                this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_ClickDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(eventSinkHelper);                                
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void remove_Click(__LedX_ClickEventHandler eventHandler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is read before any removal, so eventHelperCount <= 1 below means
                    // the list has just become empty.
                    int eventHelperCount = this.m_aEventSinkHelpers.Count;
                    for( int i = 0; i < eventHelperCount; i++ )
                    {
                        __LedX_SinkHelper eventSinkHelper = (__LedX_SinkHelper)this.m_aEventSinkHelpers[i];

                        if ( eventSinkHelper.m_ClickDelegate != null && eventSinkHelper.m_ClickDelegate.Equals(eventHandler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);                        
                            // After the last sink goes, the connection point is released and both
                            // fields are nulled, so the next add_Click starts over through Init.
                            if ( eventHelperCount <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }

                            // Only the first matching helper is removed. Stopping here also
                            // matters because RemoveAt shifted the indices and the loop bound is
                            // now stale.
                            break;
                        }
                    }                    
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>				
        /// Init the event provider
        /// </summary>
        public __LedX_EventProvider(object connectionPointContainerObj)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainerObj;
        }
    
        ///<summary>
        ///Provide object for cleaning up earlier outgoing connections
        ///</summary>
        public void Dispose()
        {
            // Runs the finalizer body through reflection so Dispose and collection share one
            // cleanup path. SuppressFinalize then keeps the collector from running it a second
            // time.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }

        ///<summary>
        ///Unadvises every sink still connected and releases the connection point. Dispose runs
        ///this; the collector runs it for a provider that was never disposed.
        ///</summary>
        ~__LedX_EventProvider()
        {
            Monitor.Enter(this);
            try
            {
                // With no connection point there is nothing to undo, so a provider that was never
                // used, or already cleaned up, passes through unchanged.
                if (this.m_ConnectionPoint != null)
                {
                    // Every remaining cookie is unadvised before the connection point itself is
                    // released.
                    foreach (__LedX_SinkHelper eventSinkHelper in this.m_aEventSinkHelpers)
                        this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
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
        
    }
}
