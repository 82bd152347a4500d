/*
 * Declares the viewer coclass as a ComImport class: the runtime creates the COM object registered
 * under the GUID in its Guid attribute, and each extern member forwards to that object rather than
 * running managed code. Callers reach it through the Viewer interface, whose CoClass attribute
 * names ViewerClass, so "new Viewer()" constructs this class. Unlike BuilderClass, no managed
 * wrapper holds a native object here. Engine.Serve registers nothing for this GUID, because its
 * table lists only the project's and the builder's classes.
 */
namespace NordaNex
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComSourceInterfaces takes a list of source interface names separated by nulls, and the
    /// double null ends that list; here the list names _IViewerEvents alone.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BA66C190-48FF-11D3-A6FC-00104B2947FB")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("NordaNex._IViewerEvents\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class ViewerClass : NordaNex.IViewer, NordaNex.Viewer, NordaNex._IViewerEvents_Event
    {
        
        /// <summary>
        /// The DispIds here do not follow the order of declaration. A late-bound call finds a
        /// member by its DispId, so each number must match the engine's interface, not its place in
        /// this class.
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
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern void ChangeDeviceSettings([System.Runtime.InteropServices.InAttribute()] int width, [System.Runtime.InteropServices.InAttribute()] int height, [System.Runtime.InteropServices.InAttribute()] short depth);
        
        /// <summary>
        /// Neither event has a managed body, so adding or removing a handler goes through the
        /// runtime's COM connection to the _IViewerEvents source interface.
        /// </summary>
        public virtual extern event NordaNex._IViewerEvents_OnNewPageEventHandler OnNewPage;
        
        public virtual extern event NordaNex._IViewerEvents_OnZoomChangeEventHandler OnZoomChange;
    }
}
