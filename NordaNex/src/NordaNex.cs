/*
 * Declares .NET views of three COM interfaces so managed code can drive an unmanaged component.
 * The component builds output from projects, HTML, text, Word, PowerPoint, OEBFF and OCF sources,
 * and reads properties from an existing file. No managed code runs here: each member is marked
 * InternalCall, so the runtime forwards the call to the COM object behind the interface pointer.
 * The Guid on each interface is the identity the runtime asks the object for, so a wrong value
 * makes the cast fail. The interfaces are not marked IUnknown-only or IDispatch-only, so the
 * runtime binds through vtable slots in declaration order.
 */
namespace NordaNex {
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// Dual and dispatchable means the members can be reached through vtable slots and by DispId
	/// through IDispatch, so both the member order and the DispId values must match the unmanaged
	/// definition; reordering members shifts every later slot.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDual|TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	[Guid("4F381A33-3310-495C-8135-CDFB5BAA0BDC")]
	public interface IBuilder4 {
		/// <summary>
		/// The IUnknown marshalling hands the argument over as a bare interface pointer, not as a
		/// VARIANT or a typed interface.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1610743808)]
		void OnStartPage([In, MarshalAs(UnmanagedType.IUnknown)] object piUnk);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1610743809)]
		void OnEndPage();
		/// <summary>
		/// IProject is marshalled as an interface pointer, so the caller passes an object the
		/// runtime can expose as that COM interface.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1)]
		void Build([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(2)]
		void BuildFromProject([In, MarshalAs(UnmanagedType.BStr)] string ProjFile);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(3)]
		void BuildFromHTMLFile([In, MarshalAs(UnmanagedType.BStr)] string htmlFile);
		/// <summary>
		/// UnmanagedType.Struct on an object parameter means a VARIANT; with ref it is passed as a
		/// pointer to a VARIANT, and the In attribute limits marshalling to the inbound direction,
		/// so changes made by the callee are not copied back.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(4)]
		void BuildFromHTMLFiles([In, MarshalAs(UnmanagedType.Struct)] ref object pFileList);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(5)]
		void BuildFromHTML([In, MarshalAs(UnmanagedType.Struct)] ref object pVar);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(6)]
		void AbortBuild();
		/// <summary>
		/// The index is a 16-bit short, so values outside -32768 to 32767 cannot be passed.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(8)]
		void HTCheck([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] short index);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(10)]
		void GenerateOEBFF([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] int needsValidation);
		/// <summary>
		/// BuildFromOEBFF and BuildFromOCF take the same four arguments in the same order: source
		/// file, destination folder, log folder and an int flag.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(11)]
		void BuildFromOEBFF([In, MarshalAs(UnmanagedType.BStr)] string oebFile, [In, MarshalAs(UnmanagedType.BStr)] string destDir, [In, MarshalAs(UnmanagedType.BStr)] string logDir, [In] int Preview);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(103)]
		void ValidateManifest([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(206)]
		void ExplodeOEBFF([In, MarshalAs(UnmanagedType.BStr)] string oebFile, [In, MarshalAs(UnmanagedType.BStr)] string destfile, [In] int overwrite);
		/// <summary>
		/// BookID is Optional; when a C# caller leaves it out, the compiler supplies Type.Missing,
		/// which reaches the component as a missing-parameter VARIANT rather than as a null.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(207)]
		void BuildFromTextFile([In, MarshalAs(UnmanagedType.BStr)] string textfile, [In, MarshalAs(UnmanagedType.BStr)] string outfile, [In, Optional, MarshalAs(UnmanagedType.Struct)] object BookID);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(208)]
		void BuildFromWordDoc([In, MarshalAs(UnmanagedType.BStr)] string wordfile, [In, MarshalAs(UnmanagedType.BStr)] string outfile, [In, Optional, MarshalAs(UnmanagedType.Struct)] object BookID);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(303)]
		void BuildFromPowerPoint([In, MarshalAs(UnmanagedType.BStr)] string pptFile, [In, MarshalAs(UnmanagedType.BStr)] string outfile, [In, Optional, MarshalAs(UnmanagedType.Struct)] object BookID);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(320)]
		void BuildFromOCF([In, MarshalAs(UnmanagedType.BStr)] string ocfFile, [In, MarshalAs(UnmanagedType.BStr)] string destDir, [In, MarshalAs(UnmanagedType.BStr)] string logDir, [In] int Preview);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(321)]
		void GenerateOCF([In, MarshalAs(UnmanagedType.Interface)] IProject pInfo, [In] int needsValidation);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(322)]
		void ExplodeOCF([In, MarshalAs(UnmanagedType.BStr)] string ocfFile, [In, MarshalAs(UnmanagedType.BStr)] string destfile, [In] int overwrite);
		/// <summary>
		/// The int is the method's retval and the HRESULT stays hidden; PreserveSig is not set, so
		/// a failing HRESULT surfaces as a COMException instead of as a return value.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(324)]
		int IsOCF([In, MarshalAs(UnmanagedType.BStr)] string ocfFile);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(325)]
		int IsOEBFF([In, MarshalAs(UnmanagedType.BStr)] string oebfFile);
	}

	/// <summary>
	/// Each book property below exposes only a getter, so through this interface values can only be
	/// read, never set.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDual|TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	[Guid("178002DE-1406-4F4F-AA3A-69FA82B6119D")]
	public interface IImpFile {
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1610743808)]
		void OnStartPage([In, MarshalAs(UnmanagedType.IUnknown)] object piUnk);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1610743809)]
		void OnEndPage();
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1)]
		void Initialize([In, MarshalAs(UnmanagedType.BStr)] string filename);
		/// <summary>
		/// A property getter takes one vtable slot in declaration order and carries the same DispId
		/// as its property.
		/// </summary>
		[DispId(2)]
		int BookInfoVersion {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(2)]
			get;
		}
		[DispId(3)]
		int BookVersion {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(3)]
			get;
		}
		[DispId(4)]
		int CompressionType {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(4)]
			get;
		}
		[DispId(5)]
		int EncryptionType {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(5)]
			get;
		}
		[DispId(6)]
		int SmallZoom {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(6)]
			get;
		}
		[DispId(7)]
		int LargeZoom {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(7)]
			get;
		}
		[DispId(8)]
		int InitialContent {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(8)]
			get;
		}
		[DispId(9)]
		int DeviceModel {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(9)]
			get;
		}
		[DispId(10)]
		int DeviceWidth {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(10)]
			get;
		}
		[DispId(11)]
		int DeviceHeight {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(11)]
			get;
		}
		[DispId(12)]
		int DeviceDepth {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(12)]
			get;
		}
		/// <summary>
		/// String getters return BSTRs, which the marshaller converts into .NET strings.
		/// </summary>
		[DispId(13)]
		string BookID {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(13)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}
		[DispId(14)]
		string Category {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(14)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}
		[DispId(15)]
		string SubCategory {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(15)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}
		[DispId(16)]
		string Title {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(16)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}
		[DispId(17)]
		string Author {
			[MethodImplAttribute(MethodImplOptions.InternalCall)]
			[DispId(17)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}
	}

	/// <summary>
	/// This interface repeats the first three members of IImpFile under a different Guid and does
	/// not derive from it, so an object must be cast to each interface separately. Holding only
	/// this interface gives no access to the book properties.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDual|TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	[Guid("F94E85A8-DAC5-4402-A2F7-7DDFA73DE5BC")]
	public interface IImpFile2 {
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1610743808)]
		void OnStartPage([In, MarshalAs(UnmanagedType.IUnknown)] object piUnk);
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1610743809)]
		void OnEndPage();
		[MethodImplAttribute(MethodImplOptions.InternalCall)]
		[DispId(1)]
		void Initialize([In, MarshalAs(UnmanagedType.BStr)] string filename);
	}
}
