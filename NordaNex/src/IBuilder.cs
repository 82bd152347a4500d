/*
 * Declares the COM dual interface through which managed code drives an external builder component.
 * Integer options such as FeedbackThreshold and Preview are set through properties, then a build
 * is started from an IProject object, a project file path, HTML input or an OEBFF file. Every
 * member is InternalCall, so each call goes to the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace NordaNex
{
    /// <summary>
    /// ComImport plus this Guid binds the interface to one COM IID, so casting a COM object to
    /// IBuilder performs a QueryInterface, which fails if the Guid is changed.
    /// </summary>
    [ComImport]
    [Guid("0f9cc1a0-3e2b-11d3-a6f9-00104b2947fb")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IBuilder
    {
        /// <summary>
        /// Declaration order fixes the vtable slots for early-bound calls, and each DispId must
        /// match the type library for late-bound calls, so members must not be reordered or
        /// renumbered.
        /// </summary>
        [DispId(0x60020000)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnStartPage([In, MarshalAs(UnmanagedType.IUnknown)] object piUnk);
        [DispId(0x60020001)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnEndPage();
        [DispId(7)]
        int FeedbackThreshold { [DispId(7)] [MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(7)] [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [DispId(9)]
        int Preview { [DispId(9)] [MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(9)] [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Build([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo);
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromProject([In, MarshalAs(UnmanagedType.BStr)] string ProjFile);
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromHTMLFile([In, MarshalAs(UnmanagedType.BStr)] string htmlFile);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromHTMLFiles([In, MarshalAs(UnmanagedType.Struct)] ref object pFileList);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromHTML([In, MarshalAs(UnmanagedType.Struct)] ref object pVar);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AbortBuild();
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void HTCheck([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] short index);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GenerateOEBFF([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] int needsValidation);
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromOEBFF([In, MarshalAs(UnmanagedType.BStr)] string oebFile, [In, MarshalAs(UnmanagedType.BStr)] string destfile, [In, MarshalAs(UnmanagedType.BStr)] string logDir, [In] int Preview);
    }
}
