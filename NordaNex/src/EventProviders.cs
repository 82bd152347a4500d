/*
 * Bridges two COM event interfaces to .NET delegates through the connection-point protocol. For
 * each interface, an event provider wraps a COM object as an IConnectionPointContainer and finds
 * the connection point for that interface when the first handler is added. Every add creates a
 * fresh sink helper, registers it with Advise, stores the returned cookie and the delegate in it,
 * and keeps it in a list; the COM source then calls the helper's methods, which forward to the
 * delegate when one is set. Every remove searches that list, calls Unadvise with the matching
 * helper's cookie, and releases the connection point when the last helper goes. All add and remove
 * calls on one provider are serialized by a monitor on the provider itself.
 */
namespace NordaNex
{
	/// <summary>
	/// ClassInterface None stops COM interop from generating a class interface, so the source sees
	/// the helper only through the event interface it implements; FHidden marks the type as hidden
	/// in the type library.
	/// </summary>
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public sealed class _IViewerEvents_SinkHelper : _IViewerEvents
	{
		/// <summary>
		/// Cookie returned by Advise for this helper; the remove methods pass it to Unadvise, so it
		/// must belong to the registration that created this helper.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// Each helper is created by one add call, so at most one of these delegate fields is set
		/// and the forwarding method for the other event does nothing.
		/// </summary>
		public _IViewerEvents_OnNewPageEventHandler m_OnNewPageDelegate;
		public _IViewerEvents_OnZoomChangeEventHandler m_OnZoomChangeDelegate;
		
		public void OnNewPage(System.Int32 pageno)
		{
			// Every advised helper receives every event from the source, so this null check turns
			// calls for an event this helper was not subscribed to into no-ops.
			if (m_OnNewPageDelegate != null)
			{
				m_OnNewPageDelegate(pageno);
			}
		}
		
		public void OnZoomChange()
		{
			if (m_OnZoomChangeDelegate != null)
			{
				m_OnZoomChangeDelegate();
			}
		}
		
		/// <summary>
		/// Internal, so only this assembly creates helpers; the fields start zeroed and null until
		/// an add method fills in the cookie and one delegate.
		/// </summary>
		internal _IViewerEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnNewPageDelegate = null;
			m_OnZoomChangeDelegate = null;
		}
	}
	
	internal sealed partial class _IViewerEvents_EventProvider : _IViewerEvents_Event, System.IDisposable
	{
		/// <summary>
		/// Cast from the wrapped COM object in the constructor and used only by Init to locate the
		/// connection point.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// One helper per live subscription, shared by both events; null before the first add and
		/// again after the last remove, which is how remove detects that nothing is subscribed.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null means either not yet looked up or already released, and the add methods use that to
		/// decide whether to call Init.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
		
		/// <summary>
		/// Runs lazily from the first add, under the provider's lock, so the container is not
		/// queried until someone subscribes. Replacing the helper list here is consistent because
		/// Init runs only while m_ConnectionPoint is null, that is before any subscription or after
		/// the last one was removed.
		/// </summary>
		private void Init()
		{
			System.Guid eventsGuid = typeof(_IViewerEvents).GUID;
			// The connection point is looked up by the event interface's GUID.
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out m_ConnectionPoint);
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		
		public void add_OnNewPage(_IViewerEvents_OnNewPageEventHandler NewDelegate)
		{
			// The monitor on this serializes all add and remove calls on this provider, which
			// share the list and the connection point; the finally releases it even if Init or
			// Advise throws.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				// A new helper for every add, even for a delegate already subscribed: adding the
				// same handler twice advises two sinks, and it is then invoked twice per event.
				_IViewerEvents_SinkHelper Helper = new _IViewerEvents_SinkHelper();
				int dwCookie = 0;
				// Advise registers the helper with the COM source and returns the cookie that
				// identifies this registration; if Advise throws, the helper is never stored in
				// the list.
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnNewPageDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Removes one subscription for the given delegate; delegate Equals compares target and
		/// method, so a newly created delegate for the same method on the same object still
		/// matches.
		/// </summary>
		public void remove_OnNewPage(_IViewerEvents_OnNewPageEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// A null list means nothing is subscribed, so the call does nothing; a delegate
				// that matches no helper likewise leaves everything unchanged.
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					// cnt is the count before any removal; the loop stops at the first match, so
					// only one helper is removed even if the same delegate was added several
					// times.
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IViewerEvents_SinkHelper Helper = (_IViewerEvents_SinkHelper)m_aEventSinkHelpers[index];
						// Helpers created for the zoom event have a null field here and are
						// skipped, so a delegate is only removed from the event it was added to.
						if (Helper.m_OnNewPageDelegate != null && Helper.m_OnNewPageDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							// Because cnt was read before RemoveAt, cnt <= 1 means this was the
							// last helper. Example: with one OnNewPage and one OnZoomChange
							// handler, removing the first sees cnt 2 and keeps the connection
							// point; removing the second sees cnt 1 and releases it.
							if (cnt <= 1)
							{
								// Releasing the wrapper and nulling both fields returns the
								// provider to its initial state, so a later add calls Init and
								// looks up the connection point again.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Same sequence as add_OnNewPage, but the delegate goes into the zoom-change field, so
		/// this helper forwards only OnZoomChange calls.
		/// </summary>
		public void add_OnZoomChange(_IViewerEvents_OnZoomChangeEventHandler NewDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IViewerEvents_SinkHelper Helper = new _IViewerEvents_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnZoomChangeDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Mirrors remove_OnNewPage; since the list is shared, the connection point is released
		/// only when no subscription of either event remains.
		/// </summary>
		public void remove_OnZoomChange(_IViewerEvents_OnZoomChangeEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IViewerEvents_SinkHelper Helper = (_IViewerEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (Helper.m_OnZoomChangeDelegate != null && Helper.m_OnZoomChangeDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							if (cnt <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Only the cast happens here; it throws InvalidCastException if the object does not expose
		/// IConnectionPointContainer, and the connection point is found later, on the first add.
		/// </summary>
		public _IViewerEvents_EventProvider(System.Object RCWObject)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)RCWObject;
		}
		
		/// <summary>
		/// Calls the Finalize method declared for this class and then SuppressFinalize, so the
		/// runtime does not run a finalizer for this object afterwards.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			System.GC.SuppressFinalize(this);
		}

	}

	/// <summary>
	/// Sink for the builder event interface, with six delegate fields, one per event; each helper
	/// created by an add method has at most one of them set.
	/// </summary>
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public sealed class _IBuilderEvents_SinkHelper : _IBuilderEvents
	{
		/// <summary>
		/// Cookie from Advise, read back by the remove methods when they call Unadvise.
		/// </summary>
		public int m_dwCookie;
		public _IBuilderEvents_OnBuildStartEventHandler m_OnBuildStartDelegate;
		public _IBuilderEvents_OnErrorEventHandler m_OnErrorDelegate;
		public _IBuilderEvents_OnSourceStartEventHandler m_OnSourceStartDelegate;
		public _IBuilderEvents_OnParserFeedbackEventHandler m_OnParserFeedbackDelegate;
		public _IBuilderEvents_OnLayoutFeedbackEventHandler m_OnLayoutFeedbackDelegate;
		public _IBuilderEvents_OnSourceDoneEventHandler m_OnSourceDoneDelegate;
		
		/// <summary>
		/// Forwards pInfo unchanged; like every forwarding method here, it does nothing when this
		/// helper was created for another event.
		/// </summary>
		public void OnBuildStart(IProject pInfo)
		{
			if (m_OnBuildStartDelegate != null)
			{
				m_OnBuildStartDelegate(pInfo);
			}
		}
		
		/// <summary>
		/// severity arrives as a 16-bit integer and is passed on unchanged.
		/// </summary>
		public void OnError(System.String file, System.String msg, System.Int32 line, System.Int32 col, System.Int16 severity)
		{
			if (m_OnErrorDelegate != null)
			{
				m_OnErrorDelegate(file, msg, line, col, severity);
			}
		}
		
		public void OnSourceStart(System.String file, System.Int32 nFile, System.Int32 nTotFiles)
		{
			if (m_OnSourceStartDelegate != null)
			{
				m_OnSourceStartDelegate(file, nFile, nTotFiles);
			}
		}
		
		/// <summary>
		/// Both byte counts are passed through as received; no range or ratio is checked here.
		/// </summary>
		public void OnParserFeedback(System.Int32 cur_byte, System.Int32 tot_bytes)
		{
			if (m_OnParserFeedbackDelegate != null)
			{
				m_OnParserFeedbackDelegate(cur_byte, tot_bytes);
			}
		}
		
		public void OnLayoutFeedback(System.String msg)
		{
			if (m_OnLayoutFeedbackDelegate != null)
			{
				m_OnLayoutFeedbackDelegate(msg);
			}
		}
		
		public void OnSourceDone(System.String file, System.Int32 nFile, System.Int32 nTotFiles)
		{
			if (m_OnSourceDoneDelegate != null)
			{
				m_OnSourceDoneDelegate(file, nFile, nTotFiles);
			}
		}
		
		internal _IBuilderEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnBuildStartDelegate = null;
			m_OnErrorDelegate = null;
			m_OnSourceStartDelegate = null;
			m_OnParserFeedbackDelegate = null;
			m_OnLayoutFeedbackDelegate = null;
			m_OnSourceDoneDelegate = null;
		}
	}
	
	internal sealed partial class _IBuilderEvents_EventProvider : _IBuilderEvents_Event, System.IDisposable
	{
		/// <summary>
		/// Same state as the viewer provider: the container from the constructor, the helper list,
		/// and the lazily found connection point, all guarded by the monitor on this.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
		
		/// <summary>
		/// Called only from the add methods while the connection point is null; it finds the
		/// builder interface's connection point and starts an empty helper list.
		/// </summary>
		private void Init()
		{
			System.Guid eventsGuid = typeof(_IBuilderEvents).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out m_ConnectionPoint);
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		
		/// <summary>
		/// The six add methods differ only in which delegate field they fill, so each helper
		/// answers only the event it was added for.
		/// </summary>
		public void add_OnBuildStart(_IBuilderEvents_OnBuildStartEventHandler NewDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IBuilderEvents_SinkHelper Helper = new _IBuilderEvents_SinkHelper();
				int dwCookie = 0;
				// The cookie is stored on the helper before the helper enters the list, because
				// remove reads it from there for Unadvise.
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnBuildStartDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Matches only helpers whose build-start field equals the given delegate; subscriptions to
		/// the other five events stay advised.
		/// </summary>
		public void remove_OnBuildStart(_IBuilderEvents_OnBuildStartEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IBuilderEvents_SinkHelper Helper = (_IBuilderEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (Helper.m_OnBuildStartDelegate != null && Helper.m_OnBuildStartDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							// The list is shared by all six events, so the release happens only
							// when this removal empties it, whichever event the last helper
							// belonged to.
							if (cnt <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Same pattern, filling the error field; the handler later receives file, message, line,
		/// column and severity exactly as the source sends them.
		/// </summary>
		public void add_OnError(_IBuilderEvents_OnErrorEventHandler NewDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IBuilderEvents_SinkHelper Helper = new _IBuilderEvents_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnErrorDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		public void remove_OnError(_IBuilderEvents_OnErrorEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IBuilderEvents_SinkHelper Helper = (_IBuilderEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (Helper.m_OnErrorDelegate != null && Helper.m_OnErrorDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							if (cnt <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Same pattern, filling the source-start field.
		/// </summary>
		public void add_OnSourceStart(_IBuilderEvents_OnSourceStartEventHandler NewDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IBuilderEvents_SinkHelper Helper = new _IBuilderEvents_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnSourceStartDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		public void remove_OnSourceStart(_IBuilderEvents_OnSourceStartEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IBuilderEvents_SinkHelper Helper = (_IBuilderEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (Helper.m_OnSourceStartDelegate != null && Helper.m_OnSourceStartDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							if (cnt <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Same pattern, filling the parser-feedback field; every call from the source reaches the
		/// handler, with no throttling here.
		/// </summary>
		public void add_OnParserFeedback(_IBuilderEvents_OnParserFeedbackEventHandler NewDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IBuilderEvents_SinkHelper Helper = new _IBuilderEvents_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnParserFeedbackDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		public void remove_OnParserFeedback(_IBuilderEvents_OnParserFeedbackEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IBuilderEvents_SinkHelper Helper = (_IBuilderEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (Helper.m_OnParserFeedbackDelegate != null && Helper.m_OnParserFeedbackDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							if (cnt <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Same pattern, filling the layout-feedback field.
		/// </summary>
		public void add_OnLayoutFeedback(_IBuilderEvents_OnLayoutFeedbackEventHandler NewDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IBuilderEvents_SinkHelper Helper = new _IBuilderEvents_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnLayoutFeedbackDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		public void remove_OnLayoutFeedback(_IBuilderEvents_OnLayoutFeedbackEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IBuilderEvents_SinkHelper Helper = (_IBuilderEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (Helper.m_OnLayoutFeedbackDelegate != null && Helper.m_OnLayoutFeedbackDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							if (cnt <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Same pattern, filling the source-done field.
		/// </summary>
		public void add_OnSourceDone(_IBuilderEvents_OnSourceDoneEventHandler NewDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IBuilderEvents_SinkHelper Helper = new _IBuilderEvents_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(Helper, out dwCookie);
				Helper.m_dwCookie = dwCookie;
				Helper.m_OnSourceDoneDelegate = NewDelegate;
				m_aEventSinkHelpers.Add(Helper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Last of the six remove methods; identical logic, matched on the source-done field.
		/// </summary>
		public void remove_OnSourceDone(_IBuilderEvents_OnSourceDoneEventHandler RemoveDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					System.Int32 index = 0;
					var cnt = m_aEventSinkHelpers.Count;
					while (index < cnt)
					{
						_IBuilderEvents_SinkHelper Helper = (_IBuilderEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (Helper.m_OnSourceDoneDelegate != null && Helper.m_OnSourceDoneDelegate.Equals(RemoveDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
							if (cnt <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						
						index += 1;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Wraps the builder's COM object; as with the viewer provider, nothing is advised until
		/// the first add.
		/// </summary>
		public _IBuilderEvents_EventProvider(System.Object RCWObject)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)RCWObject;
		}
		
		/// <summary>
		/// Same teardown as the viewer provider's Dispose: Finalize, then SuppressFinalize.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			System.GC.SuppressFinalize(this);
		}

	}

}
