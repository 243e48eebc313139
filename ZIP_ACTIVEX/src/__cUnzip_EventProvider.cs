/*
 * Lets .NET code subscribe to a COM object's __cUnzip events through its connection point. The
 * first handler added looks up the connection point; each handler then gets its own sink helper,
 * advised separately and listed with its cookie. Removing a handler unadvises its helper, and when
 * no helper of either event is left the connection point is released, so the next add starts over.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Collections;
	using System.Runtime.InteropServices;
	using System.Runtime.InteropServices.ComTypes;
	using System.Threading;

	internal sealed partial class __cUnzip_EventProvider : __cUnzip_Event, IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		
		/// <summary>
		/// Holds helpers for both events in add order; null before the first add and after the last
		/// remove.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		
		private IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			Guid eventsGuid = typeof(__cUnzip).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out m_ConnectionPoint);
			m_aEventSinkHelpers = new ArrayList();
		}

		public event __cUnzip_CancelEventHandler Cancel
		{
			add
			{
				// Adds and removes of both events lock on the provider because they share the list
				// and the connection point.
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					__cUnzip_SinkHelper sinkHelper = new __cUnzip_SinkHelper();
					// The delegate is set after Advise; a call arriving in between finds it null
					// and the helper ignores it.
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_CancelDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					Monitor.Exit(this);
				}
			}
			remove
			{
				Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						// count is read before RemoveAt, so count > 1 means some helper, of either
						// event, is still advised.
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								__cUnzip_SinkHelper sinkHelper = (__cUnzip_SinkHelper)m_aEventSinkHelpers[index];
								// Only the first helper holding an equal delegate is removed; a
								// handler added twice needs two removes.
								if (sinkHelper.m_CancelDelegate != null && sinkHelper.m_CancelDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									// No helper remains: release the connection point and drop the
									// list so the next add runs Init again.
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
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
		}

		public event __cUnzip_ZipProgressEventHandler ZipProgress
		{
			add
			{
				Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					__cUnzip_SinkHelper sinkHelper = new __cUnzip_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_ZipProgressDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					Monitor.Exit(this);
				}
			}
			remove
			{
				Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								__cUnzip_SinkHelper sinkHelper = (__cUnzip_SinkHelper)m_aEventSinkHelpers[index];
								if (sinkHelper.m_ZipProgressDelegate != null && sinkHelper.m_ZipProgressDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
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
		}

		/// <summary>
		/// Only stores the source; the cast throws if it is not a connection point container.
		/// </summary>
		public __cUnzip_EventProvider(object eventSource)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)eventSource;
		}

		public void Dispose()
		{
			// SuppressFinalize keeps the runtime from calling the finalizer again after Dispose
			// has run it.
			Finalize();
			GC.SuppressFinalize(this);
		}
	}
}
