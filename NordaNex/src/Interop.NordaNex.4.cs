namespace NordaNex
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// COM coclass wrapper: "new ViewerClass()" creates the native object through the GUID, so the
    /// GUID must match the registered component or creation fails. Events come from _IViewerEvents,
    /// named in ComSourceInterfaces with the double-null terminator the attribute requires.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BA66C190-48FF-11D3-A6FC-00104B2947FB")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("NordaNex._IViewerEvents\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class ViewerClass : NordaNex.IViewer, NordaNex.Viewer, NordaNex._IViewerEvents_Event
    {
        
        /// <summary>
        /// Dispatch IDs must match the native type library, since calls are routed by DispId
        /// through IDispatch; renaming a method is harmless, changing its DispId is not.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void ResetViewer();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void ShowInfoTray();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void NextPage();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void PrevPage();
        
        /// <summary>
        /// dcref is passed as a 32-bit int, so any device context handle given here must fit in 32
        /// bits; on a 64-bit process a wider handle would be truncated.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern void GetPageImage([System.Runtime.InteropServices.InAttribute()] int pageno, [System.Runtime.InteropServices.InAttribute()] int dcref);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern void Landscape();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern void Portrait();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void ToggleZoom();
        
        /// <summary>
        /// depth is a 16-bit short to match the native signature; widening it to int would break
        /// the marshalled call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern void ChangeDeviceSettings([System.Runtime.InteropServices.InAttribute()] int width, [System.Runtime.InteropServices.InAttribute()] int height, [System.Runtime.InteropServices.InAttribute()] short depth);
        
        public virtual extern event NordaNex._IViewerEvents_OnNewPageEventHandler OnNewPage;
        
        public virtual extern event NordaNex._IViewerEvents_OnZoomChangeEventHandler OnZoomChange;
    }
    
    /// <summary>
    /// Dispatch-only event interface raised by the native builder while documents are compiled.
    /// Sinks are called by DispId, so the numbering here must stay in step with the type library.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("15D50301-3E2B-11D3-A6F9-00104B2947FB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _IBuilderEvents
    {
        /// <summary>
        /// PreserveSig keeps the native return unchanged, so an exception thrown in a managed
        /// handler is not turned into a failed result for the caller; handlers should catch their
        /// own errors.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void OnBuildStart([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] NordaNex.IProject pInfo);
        
        /// <summary>
        /// line, col and severity arrive as raw numbers from the native builder; their ranges are
        /// defined there, not here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void OnError([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg, [System.Runtime.InteropServices.InAttribute()] int line, [System.Runtime.InteropServices.InAttribute()] int col, [System.Runtime.InteropServices.InAttribute()] short severity);
        
        /// <summary>
        /// nFile and nTotFiles let callers show file-level progress, such as "3 of 7"; OnSourceDone
        /// reports the same pair when that file finishes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void OnSourceStart([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] int nFile, [System.Runtime.InteropServices.InAttribute()] int nTotFiles);
        
        /// <summary>
        /// Progress is reported in bytes; a percentage is cur_byte * 100 / tot_bytes, e.g. 2500 of
        /// 10000 gives 25. Guard against tot_bytes being zero, and widen to long first, since
        /// cur_byte * 100 overflows int once cur_byte exceeds about 21 million.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void OnParserFeedback([System.Runtime.InteropServices.InAttribute()] int cur_byte, [System.Runtime.InteropServices.InAttribute()] int tot_bytes);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        void OnLayoutFeedback([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void OnSourceDone([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] int nFile, [System.Runtime.InteropServices.InAttribute()] int nTotFiles);
    }
    
    /// <summary>
    /// Not visible to COM: these delegates exist only so managed code can subscribe to the builder
    /// events.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IBuilderEvents_OnBuildStartEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] NordaNex.IProject pInfo);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IBuilderEvents_OnParserFeedbackEventHandler([System.Runtime.InteropServices.InAttribute()] int cur_byte, [System.Runtime.InteropServices.InAttribute()] int tot_bytes);
    
    /// <summary>
    /// Source interface for ViewerClass events; its GUID and DispIds must match the native
    /// connection point or no events arrive.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("AF0C1712-4A8A-11D3-A6FC-00104B2947FB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _IViewerEvents
    {
        /// <summary>
        /// Raised by the viewer after a page change, including changes caused by NextPage and
        /// PrevPage.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void OnNewPage([System.Runtime.InteropServices.InAttribute()] int pageno);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void OnZoomChange();
    }
    
    /// <summary>
    /// Managed-side handler types for the viewer events; they are hidden from COM and match the
    /// _IViewerEvents signatures exactly.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IViewerEvents_OnNewPageEventHandler([System.Runtime.InteropServices.InAttribute()] int pageno);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IViewerEvents_OnZoomChangeEventHandler();
}
