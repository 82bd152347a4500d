/*
 * Declares a second COM dual interface on the builder component, with its own IID. It repeats
 * every IBuilder member in the same order with the same DispIds, then adds a target device
 * setting, a read-only output file name, an encryption key and manifest validation. It does not
 * inherit from IBuilder, so an IBuilder2 reference must be cast separately to reach IBuilder.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace NordaNex
{
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("d6e91d4d-77f2-4c2a-b339-f794edf0f72d")]
    public interface IBuilder2
    {
        [DispId(0x60020000)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnStartPage([In, MarshalAs(UnmanagedType.IUnknown)] object piUnk);
        /// <summary>
        /// Attributes appear in a different order here than on neighbouring members, but attribute
        /// order has no effect; only the DispId and the member's position matter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020001)]
        void OnEndPage();
        [DispId(7)]
        int FeedbackThreshold { [DispId(7)] [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(7)] [param: In] set; }
        [DispId(9)]
        int Preview { [DispId(9)] [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(9)] [param: In] set; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        void Build([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo);
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromProject([In, MarshalAs(UnmanagedType.BStr)] string ProjFile);
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromHTMLFile([In, MarshalAs(UnmanagedType.BStr)] string htmlFile);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void BuildFromHTMLFiles([In, MarshalAs(UnmanagedType.Struct)] ref object pFileList);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromHTML([In, MarshalAs(UnmanagedType.Struct)] ref object pVar);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AbortBuild();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        void HTCheck([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] short index);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GenerateOEBFF([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] int needsValidation);
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromOEBFF([In, MarshalAs(UnmanagedType.BStr)] string oebFile, [In, MarshalAs(UnmanagedType.BStr)] string destDir, [In, MarshalAs(UnmanagedType.BStr)] string logDir, [In] int Preview);
        /// <summary>
        /// DispIds for the added members start at 100, which keeps them clear of the 1 to 11 range
        /// used by the shared members, so every ID in the dispatch table stays unique.
        /// </summary>
        [DispId(100)]
        int TargetDevice { [DispId(100)] [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(100)] [param: In] set; }
        /// <summary>
        /// Only a getter is declared, so managed callers can read this BSTR through the interface
        /// but cannot assign it.
        /// </summary>
        [DispId(0x65)]
        string OutputFilename { [DispId(0x65)] [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// Both accessors marshal the value as a BSTR, so a null string crosses as a null BSTR.
        /// </summary>
        [DispId(0x66)]
        string EncryptionKey { [DispId(0x66)] [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] [DispId(0x66)] [param: In] set; }
        [DispId(0x67)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ValidateManifest([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo);
    }
}
