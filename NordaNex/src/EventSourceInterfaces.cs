/*
 * Declares the COM dispatch interfaces through which a native builder and viewer report events,
 * plus managed delegates that mirror some of those event signatures. The COM side calls an object
 * implementing _IBuilderEvents or _IViewerEvents through IDispatch and picks each method by its
 * DispId, not by name or vtable slot. The Guid, the DispId values and the parameter marshaling
 * must therefore stay in step with the COM type they import. Each delegate repeats the parameter
 * list of one interface method, so a managed handler of that type fits that event.
 */
namespace NordaNex
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport together with this Guid binds the interface to an existing COM interface ID, and
    /// InterfaceIsIDispatch means calls reach it by dispatch ID only.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("15D50301-3E2B-11D3-A6F9-00104B2947FB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _IBuilderEvents
    {
        /// <summary>
        /// PreserveSig keeps the signature as declared, with no HRESULT-to-exception rewriting.
        /// InternalCall leaves the body to the runtime's COM interop layer. pInfo arrives as a COM
        /// interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void OnBuildStart([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] NordaNex.IProject pInfo);
        
        /// <summary>
        /// Both strings are marshaled as BSTRs. line and col are 32-bit ints and severity is a
        /// 16-bit short, so the caller's argument types must match these widths.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void OnError([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg, [System.Runtime.InteropServices.InAttribute()] int line, [System.Runtime.InteropServices.InAttribute()] int col, [System.Runtime.InteropServices.InAttribute()] short severity);
        
        /// <summary>
        /// This has the same parameter list as OnSourceDone. Only DispId 3 versus 6 tells the two
        /// calls apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void OnSourceStart([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] int nFile, [System.Runtime.InteropServices.InAttribute()] int nTotFiles);
        
        /// <summary>
        /// Both arguments are 32-bit signed ints, so each is limited to the Int32 range.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void OnParserFeedback([System.Runtime.InteropServices.InAttribute()] int cur_byte, [System.Runtime.InteropServices.InAttribute()] int tot_bytes);
        
        /// <summary>
        /// The only argument is one BSTR message.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        void OnLayoutFeedback([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string msg);
        
        /// <summary>
        /// This has the same shape as OnSourceStart. Renumbering either DispId would send one event
        /// to the other's handler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void OnSourceDone([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string file, [System.Runtime.InteropServices.InAttribute()] int nFile, [System.Runtime.InteropServices.InAttribute()] int nTotFiles);
    }
    
    /// <summary>
    /// ComVisible(false) keeps this delegate out of any type library exported from the assembly.
    /// Its parameter, including the interface marshaling, matches OnBuildStart.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IBuilderEvents_OnBuildStartEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] NordaNex.IProject pInfo);
    
    /// <summary>
    /// This matches OnParserFeedback, taking two int arguments in the same order.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IBuilderEvents_OnParserFeedbackEventHandler([System.Runtime.InteropServices.InAttribute()] int cur_byte, [System.Runtime.InteropServices.InAttribute()] int tot_bytes);
    
    /// <summary>
    /// This is a separate dispatch interface with its own Guid, and its DispIds start again at 1,
    /// independent of _IBuilderEvents.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("AF0C1712-4A8A-11D3-A6FC-00104B2947FB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _IViewerEvents
    {
        /// <summary>
        /// pageno is passed as a plain 32-bit int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void OnNewPage([System.Runtime.InteropServices.InAttribute()] int pageno);
        
        /// <summary>
        /// This takes no arguments, so the dispatch ID alone identifies the event.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void OnZoomChange();
    }
    
    /// <summary>
    /// This mirrors OnNewPage and is hidden from COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IViewerEvents_OnNewPageEventHandler([System.Runtime.InteropServices.InAttribute()] int pageno);
    
    /// <summary>
    /// This mirrors the argument-less OnZoomChange and is hidden from COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IViewerEvents_OnZoomChangeEventHandler();
}
