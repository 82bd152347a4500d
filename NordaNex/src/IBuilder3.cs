/*
 * Declares a third COM dual interface on the builder component, with its own IID. It repeats all
 * IBuilder2 members in the same order with the same DispIds and appends more. The additions are
 * integer image and output settings such as ColorDepth, Grayscale and ConvertToJPEG, a call that
 * takes an OEBFF file and a destination with an overwrite flag, and two calls that build an output
 * file from a text file or a Word document with an optional book ID. As in the other two
 * interfaces, every call is handled by the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace NordaNex
{
    [ComImport]
    [Guid("9aae26d0-e75a-4da9-a721-f7c0c1f6583e")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IBuilder3
    {
        [DispId(0x60020000)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnStartPage([In, MarshalAs(UnmanagedType.IUnknown)] object piUnk);
        [DispId(0x60020001)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnEndPage();
        [DispId(7)]
        int FeedbackThreshold { [DispId(7)] [MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(7)] [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(9)]
        int Preview { [DispId(9)] [MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(9)] [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Build([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void BuildFromProject([In, MarshalAs(UnmanagedType.BStr)] string ProjFile);
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromHTMLFile([In, MarshalAs(UnmanagedType.BStr)] string htmlFile);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromHTMLFiles([In, MarshalAs(UnmanagedType.Struct)] ref object pFileList);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        void BuildFromHTML([In, MarshalAs(UnmanagedType.Struct)] ref object pVar);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void AbortBuild();
        /// <summary>
        /// index crosses as a 16-bit signed integer, so only values from -32768 to 32767 can be
        /// passed.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void HTCheck([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] short index);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GenerateOEBFF([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] int needsValidation);
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BuildFromOEBFF([In, MarshalAs(UnmanagedType.BStr)] string oebFile, [In, MarshalAs(UnmanagedType.BStr)] string destDir, [In, MarshalAs(UnmanagedType.BStr)] string logDir, [In] int Preview);
        [DispId(100)]
        int TargetDevice { [DispId(100)] [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] [DispId(100)] set; }
        [DispId(0x65)]
        string OutputFilename { [DispId(0x65)] [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x66)]
        string EncryptionKey { [DispId(0x66)] [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: In] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] [DispId(0x66)] set; }
        [DispId(0x67)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ValidateManifest([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo);
        /// <summary>
        /// The added members take DispIds from 200 upward in declaration order (0xc9 is 201 and
        /// 0xd0 is 208), separate from the block that starts at TargetDevice's 100.
        /// </summary>
        [DispId(200)]
        int BuildArchitecture { [DispId(200)] [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(200)] [param: In] set; }
        /// <summary>
        /// Like the other int settings, this is a 32-bit integer property, and the range of
        /// accepted values is left to the COM object rather than checked here.
        /// </summary>
        [DispId(0xc9)]
        int KeepAnchors { [DispId(0xc9)] [MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0xc9)] [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [DispId(0xca)]
        int PreScaleImages { [DispId(0xca)] [MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0xca)] [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [DispId(0xcb)]
        int ColorDepth { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(0xcb)] get; [DispId(0xcb)] [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [DispId(0xcc)]
        int Grayscale { [DispId(0xcc)] [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [DispId(0xcc)] [param: In] set; }
        [DispId(0xcd)]
        int ConvertToJPEG { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(0xcd)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] [DispId(0xcd)] set; }
        /// <summary>
        /// overwrite is a plain int rather than a bool, so it crosses as a 32-bit integer and the
        /// COM object decides how it is read.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xce)]
        void ExplodeOEBFF([In, MarshalAs(UnmanagedType.BStr)] string oebFile, [In, MarshalAs(UnmanagedType.BStr)] string destfile, [In] int overwrite);
        /// <summary>
        /// BookID is optional and marshals as a VARIANT, so callers may omit it or pass any boxed
        /// value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xcf)]
        void BuildFromTextFile([In, MarshalAs(UnmanagedType.BStr)] string textfile, [In, MarshalAs(UnmanagedType.BStr)] string outfile, [In, Optional, MarshalAs(UnmanagedType.Struct)] object BookID);
        /// <summary>
        /// This takes the same arguments as BuildFromTextFile: two BSTR paths and an optional
        /// VARIANT BookID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xd0)]
        void BuildFromWordDoc([In, MarshalAs(UnmanagedType.BStr)] string wordfile, [In, MarshalAs(UnmanagedType.BStr)] string outfile, [In, Optional, MarshalAs(UnmanagedType.Struct)] object BookID);
    }
}
