/*
 * Connects .NET event handlers to the COM connection points of several controls, with one provider
 * class per control. Each provider takes an object that must implement IConnectionPointContainer.
 * When the first handler is added, Init looks up a single connection point by a fixed interface ID
 * and creates the list of sink helpers. Each add advises a new sink and records its cookie and
 * handler. Each remove unadvises the first sink whose handler matches, and releases the connection
 * point once no sinks are left. Dispose and the finalizers unadvise whatever remains, and every
 * add, remove and teardown method holds a lock on the provider instance while it runs.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;

namespace AutomationToolKit
{
	#region Event Provider Class for SPButton

	internal sealed partial class __SPButton_EventProvider : __SPButton_Event, IDisposable
	{
		#region Constructor

		/// <summary>
		/// The cast throws InvalidCastException if the container does not implement
		/// IConnectionPointContainer. No connection point is looked up here; that waits until the
		/// first add_Click calls Init.
		/// </summary>
		public __SPButton_EventProvider(object Container)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer) Container;
		}

		#endregion
		#region IDisposable Members

		public void Dispose()
		{
			// Invoking Object.Finalize through reflection dispatches to this class's finalizer, so
			// unadvising and release happen now rather than at collection. SuppressFinalize then
			// stops the collector from running the same teardown a second time.
			typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}

		/// <summary>
		/// Unadvises every sink still connected and releases the connection point. Dispose runs
		/// this; the collector runs it for a provider that was never disposed.
		/// </summary>
		~__SPButton_EventProvider()
		{
			// This locks the same object as add_Click and remove_Click, so teardown cannot
			// interleave with a subscription change that is halfway done.
			Monitor.Enter(this);

			try
			{
				// A null connection point means Init never ran or the last sink was already
				// removed, so there is nothing to undo.
				if (null != m_ConnectionPoint)
				{
					// Each sink's cookie identifies its own Advise call. Any exception from these
					// COM calls is caught by the empty catch below, so teardown on the finalizer
					// thread does not throw.
					foreach (__SPButton_SinkHelper aSink in m_aEventSinkHelpers)
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

					// This drops the runtime callable wrapper's reference to the connection point.
					Marshal.ReleaseComObject(m_ConnectionPoint);

					// Nulling both fields returns the provider to its unsubscribed state, so a
					// later add_Click would call Init again.
					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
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

		#endregion

		#region Member Variables

		/// <summary>
		/// Set once by the constructor; Init reads it on every first subscription after an empty
		/// state.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// The sinks currently advised, in the order they were added. The list and
		/// m_ConnectionPoint are set together in Init and cleared together, so both are null or
		/// both are set.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null until the first handler is added, and null again after the last one is removed or
		/// after teardown.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;

		#endregion

		#region Helper Functions

		private void Init()
		{
			IConnectionPoint aPoint = null;
			// These sixteen bytes form the riid that FindConnectionPoint takes to pick which
			// outgoing interface's connection point to return.
			Guid riid = new Guid(new byte[] { 206, 159, 0, 249, 196, 40, 43, 72, 153, 151, 184, 126, 11, 236, 96, 15 });
			// If the container does not support that ID, the call throws. m_ConnectionPoint and
			// the list then stay null, so the next add tries again.
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out aPoint);
			m_ConnectionPoint = aPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		#endregion

		#region __SPButton_Event Members

		public void add_Click(__SPButton_ClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				// Connection to the COM object is lazy: it happens only when the first handler
				// arrives.
				if (null == m_ConnectionPoint)
					Init();

				__SPButton_SinkHelper aSink = new __SPButton_SinkHelper();

				int aCookie = 0;
				// If Advise throws, the sink is never added to the list, and the finally block
				// still releases the lock.
				m_ConnectionPoint.Advise(aSink, out aCookie);

				// The cookie and handler are stored only after Advise succeeds. Adding the same
				// handler twice advises two sinks, and each remove_Click call takes away one of
				// them.
				aSink.m_dwCookie = aCookie;
				aSink.m_ClickDelegate =  handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void remove_Click(__SPButton_ClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				// A null list means nothing is subscribed, or teardown has already run, so the
				// remove does nothing.
				if (null == m_aEventSinkHelpers)
					return;

				// The count is read before RemoveAt. The loop breaks straight after a removal, so
				// the stale count is never used to index past the end.
				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__SPButton_SinkHelper aSink = (__SPButton_SinkHelper) m_aEventSinkHelpers[i];

					// Delegate.Equals matches on target and method, so a new delegate built from
					// the same method and object still finds the sink. A handler that was never
					// added matches nothing, and the call does nothing.
					if (null != aSink.m_ClickDelegate && aSink.m_ClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						// aCount is the size before removal, so this is true only when the list is
						// now empty. With one sink, aCount is 1 and the point is released; with
						// two sinks, aCount is 2 and the point is kept.
						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		#endregion
	}

	#endregion
}

namespace AutomationToolKit
{
	#region Event Provider Class for LCDPanel

	internal sealed partial class __LCDPanel_EventProvider : __LCDPanel_Event, IDisposable
	{
		#region Constructor

		/// <summary>
		/// This works the same way as the SPButton provider, but its single sink list serves both
		/// UpdateSample and Click subscriptions.
		/// </summary>
		public __LCDPanel_EventProvider(object Container)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer) Container;
		}

		#endregion
		#region IDisposable Members

		public void Dispose()
		{
			typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}

		/// <summary>
		/// Unadvises every sink still connected and releases the connection point. Dispose runs
		/// this; the collector runs it for a provider that was never disposed.
		/// </summary>
		~__LCDPanel_EventProvider()
		{
			Monitor.Enter(this);

			try
			{
				if (null != m_ConnectionPoint)
				{
					foreach (__LCDPanel_SinkHelper aSink in m_aEventSinkHelpers)
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

					Marshal.ReleaseComObject(m_ConnectionPoint);

					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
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

		#endregion

		#region Member Variables

		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;

		#endregion

		#region Helper Functions

		private void Init()
		{
			IConnectionPoint aPoint = null;
			// The riid differs from the other providers, so this provider finds its own control's
			// event connection point.
			Guid riid = new Guid(new byte[] { 75, 105, 100, 160, 167, 189, 250, 75, 183, 218, 123, 123, 64, 76, 66, 21 });
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out aPoint);
			m_ConnectionPoint = aPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		#endregion

		#region __LCDPanel_Event Members

		/// <summary>
		/// Each sink fills only the delegate field for its own event. The other field stays null,
		/// which is what the remove methods use to tell them apart.
		/// </summary>
		public void add_UpdateSample(__LCDPanel_UpdateSampleEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_ConnectionPoint)
					Init();

				__LCDPanel_SinkHelper aSink = new __LCDPanel_SinkHelper();

				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);

				aSink.m_dwCookie = aCookie;
				aSink.m_UpdateSampleDelegate = handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void remove_UpdateSample(__LCDPanel_UpdateSampleEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_aEventSinkHelpers)
					return;

				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__LCDPanel_SinkHelper aSink = (__LCDPanel_SinkHelper) m_aEventSinkHelpers[i];

					// The null check skips sinks that were added through add_Click, because their
					// UpdateSample field was never set.
					if (null != aSink.m_UpdateSampleDelegate && aSink.m_UpdateSampleDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						// The connection point is released only when no sink of either event
						// remains. For example, with one UpdateSample sink and one Click sink,
						// removing the Click sink sees aCount 2 and keeps the point.
						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void add_Click(__LCDPanel_ClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_ConnectionPoint)
					Init();

				__LCDPanel_SinkHelper aSink = new __LCDPanel_SinkHelper();

				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);

				aSink.m_dwCookie = aCookie;
				aSink.m_ClickDelegate =  handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void remove_Click(__LCDPanel_ClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_aEventSinkHelpers)
					return;

				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__LCDPanel_SinkHelper aSink = (__LCDPanel_SinkHelper) m_aEventSinkHelpers[i];

					// This is the mirror of remove_UpdateSample: UpdateSample sinks have a null
					// Click field, so they are passed over.
					if (null != aSink.m_ClickDelegate && aSink.m_ClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		#endregion
	}

	#endregion
}

namespace AutomationToolKit
{
	#region Event Provider Class for GaugeX

	internal sealed partial class __GaugeX_EventProvider : __GaugeX_Event, IDisposable
	{
		#region Constructor

		/// <summary>
		/// This has the same structure as the LCDPanel provider: one connection point and one
		/// shared list for the UpdateSample and Click sinks.
		/// </summary>
		public __GaugeX_EventProvider(object Container)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer) Container;
		}

		#endregion
		#region IDisposable Members

		public void Dispose()
		{
			typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}

		/// <summary>
		/// Unadvises every sink still connected and releases the connection point. Dispose runs
		/// this; the collector runs it for a provider that was never disposed.
		/// </summary>
		~__GaugeX_EventProvider()
		{
			Monitor.Enter(this);

			try
			{
				if (null != m_ConnectionPoint)
				{
					foreach (__GaugeX_SinkHelper aSink in m_aEventSinkHelpers)
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

					Marshal.ReleaseComObject(m_ConnectionPoint);

					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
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

		#endregion

		#region Member Variables

		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;

		#endregion

		#region Helper Functions

		private void Init()
		{
			IConnectionPoint aPoint = null;
			// This riid selects the connection point for this control's own event interface.
			Guid riid = new Guid(new byte[] { 241, 188, 23, 13, 84, 162, 144, 64, 147, 228, 44, 28, 174, 246, 22, 135 });
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out aPoint);
			m_ConnectionPoint = aPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		#endregion

		#region __GaugeX_Event Members

		public void add_UpdateSample(__GaugeX_UpdateSampleEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_ConnectionPoint)
					Init();

				__GaugeX_SinkHelper aSink = new __GaugeX_SinkHelper();

				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);

				aSink.m_dwCookie = aCookie;
				aSink.m_UpdateSampleDelegate = handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void remove_UpdateSample(__GaugeX_UpdateSampleEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_aEventSinkHelpers)
					return;

				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__GaugeX_SinkHelper aSink = (__GaugeX_SinkHelper) m_aEventSinkHelpers[i];

					// Only sinks created by add_UpdateSample have this field set. Click sinks in
					// the same list are skipped.
					if (null != aSink.m_UpdateSampleDelegate && aSink.m_UpdateSampleDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// A Click handler gets its own sink and cookie, even when UpdateSample sinks are already
		/// advised on the same point.
		/// </summary>
		public void add_Click(__GaugeX_ClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_ConnectionPoint)
					Init();

				__GaugeX_SinkHelper aSink = new __GaugeX_SinkHelper();

				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);

				aSink.m_dwCookie = aCookie;
				aSink.m_ClickDelegate =  handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void remove_Click(__GaugeX_ClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_aEventSinkHelpers)
					return;

				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__GaugeX_SinkHelper aSink = (__GaugeX_SinkHelper) m_aEventSinkHelpers[i];

					if (null != aSink.m_ClickDelegate && aSink.m_ClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						// The point is released only when this removal empties the list shared
						// with UpdateSample sinks.
						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		#endregion
	}

	#endregion
}

namespace AutomationToolKit
{
	#region Event Provider Class for TrendX

	internal sealed partial class __TrendX_EventProvider : __TrendX_Event, IDisposable
	{
		#region Constructor

		/// <summary>
		/// Three events share this provider's single connection point and sink list: PrintEvent,
		/// UpdateSample and DblClick.
		/// </summary>
		public __TrendX_EventProvider(object Container)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer) Container;
		}

		#endregion
		#region IDisposable Members

		public void Dispose()
		{
			typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}

		/// <summary>
		/// Unadvises every sink still connected and releases the connection point. Dispose runs
		/// this; the collector runs it for a provider that was never disposed.
		/// </summary>
		~__TrendX_EventProvider()
		{
			Monitor.Enter(this);

			try
			{
				if (null != m_ConnectionPoint)
				{
					foreach (__TrendX_SinkHelper aSink in m_aEventSinkHelpers)
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

					Marshal.ReleaseComObject(m_ConnectionPoint);

					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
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

		#endregion

		#region Member Variables

		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;

		#endregion

		#region Helper Functions

		private void Init()
		{
			IConnectionPoint aPoint = null;
			// This riid selects the connection point that carries all three of the events this
			// provider serves.
			Guid riid = new Guid(new byte[] { 194, 208, 255, 103, 53, 167, 192, 75, 187, 156, 222, 17, 0, 104, 113, 38 });
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out aPoint);
			m_ConnectionPoint = aPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		#endregion

		#region __TrendX_Event Members

		/// <summary>
		/// The first add of any of the three events calls Init. Later adds reuse the same point and
		/// list.
		/// </summary>
		public void add_PrintEvent(__TrendX_PrintEventEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_ConnectionPoint)
					Init();

				__TrendX_SinkHelper aSink = new __TrendX_SinkHelper();

				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);

				aSink.m_dwCookie = aCookie;
				aSink.m_PrintEventDelegate = handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void remove_PrintEvent(__TrendX_PrintEventEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_aEventSinkHelpers)
					return;

				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__TrendX_SinkHelper aSink = (__TrendX_SinkHelper) m_aEventSinkHelpers[i];

					// Sinks for UpdateSample or DblClick have a null PrintEvent field, so they
					// never match here.
					if (null != aSink.m_PrintEventDelegate && aSink.m_PrintEventDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						// With three sinks, one per event, removing the PrintEvent handler sees
						// aCount 3, so the point stays connected for the other two.
						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void add_UpdateSample(__TrendX_UpdateSampleEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_ConnectionPoint)
					Init();

				__TrendX_SinkHelper aSink = new __TrendX_SinkHelper();

				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);

				aSink.m_dwCookie = aCookie;
				aSink.m_UpdateSampleDelegate = handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void remove_UpdateSample(__TrendX_UpdateSampleEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_aEventSinkHelpers)
					return;

				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__TrendX_SinkHelper aSink = (__TrendX_SinkHelper) m_aEventSinkHelpers[i];

					if (null != aSink.m_UpdateSampleDelegate && aSink.m_UpdateSampleDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						// Release happens only when this was the last sink of any of the three
						// events.
						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		public void add_DblClick(__TrendX_DblClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_ConnectionPoint)
					Init();

				__TrendX_SinkHelper aSink = new __TrendX_SinkHelper();

				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);

				aSink.m_dwCookie = aCookie;
				aSink.m_DblClickDelegate =  handler;
				m_aEventSinkHelpers.Add(aSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Only the first matching DblClick sink is removed, so a handler added twice needs two
		/// calls to this method.
		/// </summary>
		public void remove_DblClick(__TrendX_DblClickEventHandler handler)
		{
			Monitor.Enter(this);

			try
			{
				if (null == m_aEventSinkHelpers)
					return;

				int aCount = m_aEventSinkHelpers.Count;

				for (int i = 0; i < aCount; i++)
				{
					__TrendX_SinkHelper aSink = (__TrendX_SinkHelper) m_aEventSinkHelpers[i];

					if (null != aSink.m_DblClickDelegate && aSink.m_DblClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);

						if (1 >= aCount)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);

							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		#endregion
	}

	#endregion
}

namespace AutomationToolKit
{
	#region Event Provider Class for AlarmSet

	internal sealed partial class __AlarmSet_EventProvider : __AlarmSet_Event, IDisposable
	{
		#region Constructor

		/// <summary>
		/// The container is stored now, and the connection point is looked up only when Init runs.
		/// </summary>
		public __AlarmSet_EventProvider(object Container)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer) Container;
		}

		#endregion
		#region IDisposable Members

		public void Dispose()
		{
			// Reflection dispatches to whichever Finalize override this class has, and
			// SuppressFinalize then prevents a second run by the collector.
			typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}

		#endregion

		#region Member Variables

		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Init creates this list alongside m_ConnectionPoint.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;

		#endregion

		#region Helper Functions

		private void Init()
		{
			IConnectionPoint aPoint = null;
			// This riid names the outgoing interface that is looked up on the container; if the
			// container does not support it, FindConnectionPoint throws.
			Guid riid = new Guid(new byte[] { 130, 230, 135, 100, 118, 149, 110, 73, 185, 152, 176, 149, 125, 105, 133, 135 });
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out aPoint);
			m_ConnectionPoint = aPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		#endregion
	}

	#endregion
}
