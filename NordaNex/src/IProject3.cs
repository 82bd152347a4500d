/*
 * Declares for managed callers a COM dual interface whose members all run in the native object
 * behind it, so no managed code executes here. Callers reach the native functions either through
 * vtable slots in declaration order or late-bound through IDispatch by the DispId values.
 * Per-source-file state is exposed as get_/set_ method pairs that share one DispId and take a
 * short index. Item queries hand back several fields at once through out parameters, and strings
 * cross the boundary as BSTRs.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace NordaNex
{
	/// <summary>
	/// The Guid must equal the native interface's IID, because ComImport tells the runtime that the
	/// type is defined in COM and is only described here; FDual with FDispatchable means both
	/// vtable and IDispatch calls are valid.
	/// </summary>
	[Guid("A0587CD0-753F-47F2-AB36-65208EBCB477")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IProject3
	{
		/// <summary>
		/// For a ComImport interface the runtime binds each method to a vtable slot by its
		/// position. Reordering, inserting or removing a member anywhere in this list shifts every
		/// later call onto the wrong native function.
		/// </summary>
		[DispId(1610743808)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void OnStartPage([MarshalAs(UnmanagedType.IUnknown), In] object piUnk);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610743809)]
		void OnEndPage();

		/// <summary>
		/// This getter and the setter below share DispId 24, so late-bound callers see one property
		/// indexed by nIndex; the setter takes the new value after the index.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(24)]
		short get_HtmlStatus([In] short nIndex);

		[SpecialName]
		[DispId(24)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void set_HtmlStatus([In] short nIndex, [In] short pVal);

		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(28)]
		short get_IncludeStatus([In] short nIndex);

		[SpecialName]
		[DispId(28)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void set_IncludeStatus([In] short nIndex, [In] short pVal);

		[DispId(29)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		short get_DirtyStatus([In] short nIndex);

		[DispId(29)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		void set_DirtyStatus([In] short nIndex, [In] short pVal);

		/// <summary>
		/// Only a getter is declared, so this per-file size is read-only here; the index is a
		/// short, as in the other source-file members.
		/// </summary>
		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(35)]
		int get_SourceFileSize([In] short index);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(22)]
		void ResetSourceFiles();

		[DispId(23)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddSourceFile([MarshalAs(UnmanagedType.BStr), In] string newVal);

		/// <summary>
		/// None of these methods uses PreserveSig, so a failing HRESULT from the native side is
		/// thrown as an exception instead of being returned.
		/// </summary>
		[DispId(25)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void DeleteSourceFile([In] short nIndex);

		[DispId(26)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Load([MarshalAs(UnmanagedType.BStr), In] string ProjFile);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(27)]
		void Save([MarshalAs(UnmanagedType.BStr), In] string ProjFile);

		/// <summary>
		/// FHidden keeps this member out of type-library browsers, but it can still be called.
		/// UnmanagedType.Struct on an object out parameter marshals a VARIANT, so the managed type
		/// of pParams depends on what the native side puts in it.
		/// </summary>
		[DispId(30)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		void GetBookParams([MarshalAs(UnmanagedType.Struct)] out object pParams);

		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ClearAll();

		[DispId(33)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SourceExists([In] short nIndex);

		[DispId(34)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int TotalProcessBytes();

		/// <summary>
		/// Both indexes are shorts, so callers can pass only values from -32768 to 32767; the spine
		/// and manifest members below take int indexes instead.
		/// </summary>
		[DispId(37)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InsertSourceFile([In] short index, [MarshalAs(UnmanagedType.BStr), In] string filename);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(38)]
		void MoveSourceFile([In] short srcIndex, [In] short dstIndex);

		[DispId(39)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ROMVersion();

		/// <summary>
		/// The item accessors from here on are get-only and indexed either by position (int) or by
		/// an idref string, which gives two ways into the same kind of lookup.
		/// </summary>
		[DispId(123)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		int get_SpineItemFallbacks([In] int index);

		[DispId(124)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int get_ManifestItemFallbacks([MarshalAs(UnmanagedType.BStr), In] string idref);

		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(126)]
		string get_J_SpineItem([In] int index);

		[SpecialName]
		[DispId(127)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_J_ManifestItem([MarshalAs(UnmanagedType.BStr), In] string idref);

		[DispId(128)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		string get_J_FallbackItem([MarshalAs(UnmanagedType.BStr), In] string idref, [In] int index);

		/// <summary>
		/// Six results come back through out parameters in one native call. The marshaler turns
		/// each returned BSTR into a managed string and frees the native copy, so callers own plain
		/// strings.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(130)]
		void SpineItem([In] int index, [MarshalAs(UnmanagedType.BStr)] out string idref, [MarshalAs(UnmanagedType.BStr)] out string fullPath, [MarshalAs(UnmanagedType.BStr)] out string mediatype, [MarshalAs(UnmanagedType.BStr)] out string fbid, [MarshalAs(UnmanagedType.BStr)] out string desc, out int settings);

		[DispId(131)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ManifestItem([MarshalAs(UnmanagedType.BStr), In] string idref, [MarshalAs(UnmanagedType.BStr)] out string fullPath, [MarshalAs(UnmanagedType.BStr)] out string mediatype, [MarshalAs(UnmanagedType.BStr)] out string fbid, [MarshalAs(UnmanagedType.BStr)] out string desc, out int settings);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(132)]
		void ManifestItemByIndex([In] int index, [MarshalAs(UnmanagedType.BStr)] out string idref, [MarshalAs(UnmanagedType.BStr)] out string fullPath, [MarshalAs(UnmanagedType.BStr)] out string mediatype, [MarshalAs(UnmanagedType.BStr)] out string fbid, [MarshalAs(UnmanagedType.BStr)] out string desc, out int settings);

		[DispId(133)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void FallbackItem([MarshalAs(UnmanagedType.BStr), In] string idref, [In] int index, [MarshalAs(UnmanagedType.BStr)] out string fullPath, [MarshalAs(UnmanagedType.BStr)] out string mediatype, [MarshalAs(UnmanagedType.BStr)] out string fbid, [MarshalAs(UnmanagedType.BStr)] out string desc, out int settings);

		/// <summary>
		/// Unlike the query methods, every field here is an input, and no fallback id parameter is
		/// passed in.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(134)]
		void UpdateManifestItem([MarshalAs(UnmanagedType.BStr), In] string idref, [MarshalAs(UnmanagedType.BStr), In] string fullPath, [MarshalAs(UnmanagedType.BStr), In] string mediatype, [MarshalAs(UnmanagedType.BStr), In] string desc, [In] int settings);

		/// <summary>
		/// The add methods take the same field set as the queries and report the identifier
		/// assigned by the native side through pNewID.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(135)]
		void AddSpineItem([MarshalAs(UnmanagedType.BStr), In] string fullPath, [MarshalAs(UnmanagedType.BStr), In] string mediatype, [MarshalAs(UnmanagedType.BStr), In] string desc, [In] int settings, [MarshalAs(UnmanagedType.BStr)] out string pNewID);

		[DispId(136)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddManifestItem([MarshalAs(UnmanagedType.BStr), In] string fullPath, [MarshalAs(UnmanagedType.BStr), In] string mediatype, [MarshalAs(UnmanagedType.BStr), In] string desc, [In] int settings, [MarshalAs(UnmanagedType.BStr)] out string pNewID);

		[DispId(137)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddManifestFallback([MarshalAs(UnmanagedType.BStr), In] string id, [MarshalAs(UnmanagedType.BStr), In] string fullPath, [MarshalAs(UnmanagedType.BStr), In] string type, [MarshalAs(UnmanagedType.BStr), In] string desc, [In] int settings, [MarshalAs(UnmanagedType.BStr)] out string pNewID);

		[DispId(138)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void FindManifestItem([MarshalAs(UnmanagedType.BStr), In] string href, [MarshalAs(UnmanagedType.BStr)] out string pID);

		/// <summary>
		/// Each out object is marshaled from a separate VARIANT, so each may hold a different type.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(139)]
		void GetExternalFiles([MarshalAs(UnmanagedType.Struct)] out object pCSS, [MarshalAs(UnmanagedType.Struct)] out object pImages);

		[DispId(140)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void LoadFromOEBFF([MarshalAs(UnmanagedType.BStr), In] string filename);

		[DispId(141)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void UpdateOEBFF();

		[DispId(142)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ExtractOEBFFFiles([MarshalAs(UnmanagedType.BStr), In] string location);

		[DispId(143)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ExtractOCFFiles([MarshalAs(UnmanagedType.BStr), In] string location);

		[DispId(144)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ExtractArchiveFiles([MarshalAs(UnmanagedType.BStr), In] string location);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(145)]
		void UpdateOCF();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(146)]
		void UpdateArchive();

		[DispId(207)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void NewUniqueID();

		/// <summary>
		/// The int result is passed through from the native side unchanged, and no meaning is
		/// attached to it on this side.
		/// </summary>
		[DispId(208)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CheckISBN([MarshalAs(UnmanagedType.BStr), In] string ISBN);

		[DispId(209)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string CanonicalizeISBN([MarshalAs(UnmanagedType.BStr), In] string ISBN);

		/// <summary>
		/// This is the last vtable slot, so any new member has to be appended after it to keep the
		/// earlier slots where the native object expects them.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(252)]
		void LoadFromOCF([MarshalAs(UnmanagedType.BStr), In] string filename);
	}
}
