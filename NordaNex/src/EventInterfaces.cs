/*
 * Maps .NET events onto the builder's and viewer's COM source interfaces, declares the remaining
 * builder handler delegates, and completes both event providers with explicit event accessors and
 * a cleanup method. Each explicit accessor forwards to the provider's add_ or remove_ method,
 * which advises or unadvises one sink per handler on the connection point. Cleanup takes the same
 * lock as add and remove, unadvises every tracked sink by its cookie, then releases the connection
 * point; it is reached through Dispose.
 */
#pragma warning disable 465

namespace NordaNex
{
	/// <summary>
	/// The .NET events of the builder's source interface; ComEventInterface names the provider that
	/// connects them to the COM object's connection point.
	/// </summary>
	[System.Runtime.InteropServices.ComEventInterface(typeof(NordaNex._IBuilderEvents), typeof(NordaNex._IBuilderEvents_EventProvider))]
	[System.Runtime.InteropServices.ComVisible(false)]
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public interface _IBuilderEvents_Event
	{
		/// <summary>
		/// Subscribing through BuilderClass lands on the provider's explicit accessors below, so
		/// each handler added here costs one Advise on the builder's connection point.
		/// </summary>
		event _IBuilderEvents_OnBuildStartEventHandler OnBuildStart;
		event _IBuilderEvents_OnErrorEventHandler OnError;
		event _IBuilderEvents_OnSourceStartEventHandler OnSourceStart;
		event _IBuilderEvents_OnParserFeedbackEventHandler OnParserFeedback;
		event _IBuilderEvents_OnLayoutFeedbackEventHandler OnLayoutFeedback;
		event _IBuilderEvents_OnSourceDoneEventHandler OnSourceDone;
	}

	/// <summary>
	/// The viewer interface follows the same pattern, pairing _IViewerEvents with its own provider
	/// and connection point.
	/// </summary>
	[System.Runtime.InteropServices.ComEventInterface(typeof(NordaNex._IViewerEvents), typeof(NordaNex._IViewerEvents_EventProvider))]
	[System.Runtime.InteropServices.ComVisible(false)]
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public interface _IViewerEvents_Event
	{
		event _IViewerEvents_OnNewPageEventHandler OnNewPage;
		event _IViewerEvents_OnZoomChangeEventHandler OnZoomChange;
	}

	/// <summary>
	/// Each delegate mirrors its _IBuilderEvents method parameter for parameter, with strings
	/// marshalled as BSTR, because the sink passes the arguments on unchanged.
	/// </summary>
	[System.Runtime.InteropServices.ComVisibleAttribute(false)]
	public delegate void _IBuilderEvents_OnErrorEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg, [System.Runtime.InteropServices.InAttribute()] int line, [System.Runtime.InteropServices.InAttribute()] int col, [System.Runtime.InteropServices.InAttribute()] short severity);

	[System.Runtime.InteropServices.ComVisibleAttribute(false)]
	public delegate void _IBuilderEvents_OnSourceStartEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] int nFile, [System.Runtime.InteropServices.InAttribute()] int nTotFiles);

	[System.Runtime.InteropServices.ComVisibleAttribute(false)]
	public delegate void _IBuilderEvents_OnLayoutFeedbackEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg);

	[System.Runtime.InteropServices.ComVisibleAttribute(false)]
	public delegate void _IBuilderEvents_OnSourceDoneEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] int nFile, [System.Runtime.InteropServices.InAttribute()] int nTotFiles);

	internal sealed partial class _IViewerEvents_EventProvider
	{
		/// <summary>
		/// Being explicit, these events are reachable only through the interface. Code holding the
		/// provider type itself calls add_ and remove_ directly.
		/// </summary>
		event _IViewerEvents_OnNewPageEventHandler _IViewerEvents_Event.OnNewPage
		{
			add { add_OnNewPage(value); }
			remove { remove_OnNewPage(value); }
		}

		event _IViewerEvents_OnZoomChangeEventHandler _IViewerEvents_Event.OnZoomChange
		{
			add { add_OnZoomChange(value); }
			remove { remove_OnZoomChange(value); }
		}

		/// <summary>
		/// Detaches every sink still advised and releases the connection point. Called by Dispose;
		/// a failure here is dropped, since cleanup must not throw.
		/// </summary>
		public void Finalize()
		{
			// Locking this instance makes cleanup wait for any add or remove in progress, since
			// those methods lock the same object.
			System.Threading.Monitor.Enter(this);
			try
			{
				// A null connection point means no handler is attached, either because none was
				// ever added or because the last remove already released it, so there is nothing
				// to detach.
				if (m_ConnectionPoint != null)
				{
					foreach (_IViewerEvents_SinkHelper Helper in m_aEventSinkHelpers)
					{
						// Each sink was advised separately, so each needs its own Unadvise with
						// its stored cookie. If one Unadvise throws, the loop stops, the release
						// below is skipped and the catch drops the error.
						m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
					}
					System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
				}
			}
			catch (System.Exception)
			{
			}
			finally
			{
				// Exit runs on every path, including after a swallowed exception, so the provider
				// is never left locked.
				System.Threading.Monitor.Exit(this);
			}
		}
	}

	internal sealed partial class _IBuilderEvents_EventProvider
	{
		/// <summary>
		/// The builder provider's six explicit events forward to add_ and remove_ in the same order
		/// as _IBuilderEvents_Event declares them.
		/// </summary>
		event _IBuilderEvents_OnBuildStartEventHandler _IBuilderEvents_Event.OnBuildStart
		{
			add { add_OnBuildStart(value); }
			remove { remove_OnBuildStart(value); }
		}

		event _IBuilderEvents_OnErrorEventHandler _IBuilderEvents_Event.OnError
		{
			add { add_OnError(value); }
			remove { remove_OnError(value); }
		}

		event _IBuilderEvents_OnSourceStartEventHandler _IBuilderEvents_Event.OnSourceStart
		{
			add { add_OnSourceStart(value); }
			remove { remove_OnSourceStart(value); }
		}

		event _IBuilderEvents_OnParserFeedbackEventHandler _IBuilderEvents_Event.OnParserFeedback
		{
			add { add_OnParserFeedback(value); }
			remove { remove_OnParserFeedback(value); }
		}

		event _IBuilderEvents_OnLayoutFeedbackEventHandler _IBuilderEvents_Event.OnLayoutFeedback
		{
			add { add_OnLayoutFeedback(value); }
			remove { remove_OnLayoutFeedback(value); }
		}

		event _IBuilderEvents_OnSourceDoneEventHandler _IBuilderEvents_Event.OnSourceDone
		{
			add { add_OnSourceDone(value); }
			remove { remove_OnSourceDone(value); }
		}

		/// <summary>
		/// The same cleanup as the viewer's provider, for the builder's sinks.
		/// </summary>
		public void Finalize()
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint != null)
				{
					foreach (_IBuilderEvents_SinkHelper Helper in m_aEventSinkHelpers)
					{
						// With three handlers attached, for example, three cookies are unadvised
						// here before the single shared connection point is released.
						m_ConnectionPoint.Unadvise(Helper.m_dwCookie);
					}
					System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
				}
			}
			catch (System.Exception)
			{
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
	}
}
