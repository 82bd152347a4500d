/*
 * Exposes a native, creatable COM component to managed code as a class whose members have no
 * managed bodies, so every call crosses into the component and every value read comes back from
 * it. The public virtual members form one surface. The explicit IProject2 and IProject blocks
 * repeat much of it and add members reachable only through those interface types. Strings cross as
 * BSTRs, item lookups return several values through out parameters, and a few results come back as
 * VARIANTs typed as object. No state is kept on the managed side, and nothing here checks indices
 * or enforces any order between calls.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace NordaNex;

/// <summary>
/// The runtime creates the native object from the CLSID in Guid when this class is constructed with
/// new, and every member below forwards to it. C# requires each member of a ComImport class to be
/// extern, so managed logic cannot be added here and must go in a separate wrapper.
/// ClassInterfaceType.None means no class interface is generated, so callers reach the object only
/// through the listed interfaces. TypeLibType FCanCreate marks the coclass as creatable. None of the
/// members use PreserveSig, so a failing HRESULT from the component surfaces as an exception rather
/// than a return value.
/// </summary>
[ComImport]
[Guid("36602490-3A0C-11D3-A6F6-00104B2947FB")]
[ClassInterface(ClassInterfaceType.None)]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
public class ProjectClass : IProject3, Project, IProject2, IProject
{
    /// <summary>
    /// The object is passed as a raw IUnknown pointer; a managed object reaches the component
    /// through a COM-callable wrapper, and null arrives as a null pointer.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1610743808)]
    public virtual extern void OnStartPage([In] [MarshalAs(UnmanagedType.IUnknown)] object piUnk);

    /// <summary>
    /// Nothing on the managed side records whether OnStartPage ran first, so any required pairing
    /// of the two calls is left entirely to the component.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1610743809)]
    public virtual extern void OnEndPage();

    /// <summary>
    /// This is declared as a method with SpecialName because it is an indexed property accessor,
    /// and C# cannot declare named indexed properties, so callers write get_HtmlStatus(i) directly.
    /// It and set_HtmlStatus share DispId 24, which late-bound callers separate only by invoke kind
    /// (property get versus put).
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(24)]
    public virtual extern short get_HtmlStatus([In] short nIndex);

    /// <summary>
    /// The index comes first and the new value last, the usual shape of a COM property put:
    /// set_HtmlStatus(2, 1) sends index 2 with value 1.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(24)]
    public virtual extern void set_HtmlStatus([In] short nIndex, [In] short pVal);

    /// <summary>
    /// Same indexed get/put shape as HtmlStatus, with both accessors sharing DispId 28; the index
    /// is a 16-bit short, so the largest index a caller can express is 32767.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(28)]
    public virtual extern short get_IncludeStatus([In] short nIndex);

    /// <summary>
    /// Both arguments are shorts, so a larger int must be cast first; in an unchecked context
    /// (short)40000 silently wraps to -25536 before the call is made.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(28)]
    public virtual extern void set_IncludeStatus([In] short nIndex, [In] short pVal);

    /// <summary>
    /// Getter half of the DispId 29 pair; values are read per index from the component on every
    /// call and not cached by this class.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(29)]
    public virtual extern short get_DirtyStatus([In] short nIndex);

    /// <summary>
    /// Setter half of DispId 29; the managed side does not compare the new value with the current
    /// one, so every call reaches the component.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(29)]
    public virtual extern void set_DirtyStatus([In] short nIndex, [In] short pVal);

    /// <summary>
    /// Only a getter is declared for DispId 35, so this size is read-only per index; the result is
    /// a 32-bit signed int, so sizes above int.MaxValue cannot be represented.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(35)]
    public virtual extern int get_SourceFileSize([In] short index);

    /// <summary>
    /// Takes no arguments and returns nothing, so a caller sees the effect only by reading
    /// NumSourceFiles or the indexer through IProject or IProject2 afterwards.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(22)]
    public virtual extern void ResetSourceFiles();

    /// <summary>
    /// The marshaler builds a BSTR copy of newVal for the call and frees it when the call returns,
    /// so the component must make its own copy to keep the text; a null string arrives as a null
    /// BSTR.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(23)]
    public virtual extern void AddSourceFile([In] [MarshalAs(UnmanagedType.BStr)] string newVal);

    /// <summary>
    /// nIndex is not range-checked before the call; whatever the component does with a negative or
    /// too-large index is exactly what the caller gets.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(25)]
    public virtual extern void DeleteSourceFile([In] short nIndex);

    /// <summary>
    /// The path is passed through unchanged, with no normalization or existence check on the
    /// managed side.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(26)]
    public virtual extern void Load([In] [MarshalAs(UnmanagedType.BStr)] string ProjFile);

    /// <summary>
    /// Takes the same kind of path string as Load; the managed side does not check that the target
    /// is writable before calling.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(27)]
    public virtual extern void Save([In] [MarshalAs(UnmanagedType.BStr)] string ProjFile);

    /// <summary>
    /// TypeLibFunc FHidden marks the method as hidden in the type library, but it remains callable.
    /// MarshalAs Struct on an object out parameter means a VARIANT is returned. The runtime type of
    /// pParams is whatever the component stores in it, so check that type before casting.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [DispId(30)]
    public virtual extern void GetBookParams([MarshalAs(UnmanagedType.Struct)] out object pParams);

    /// <summary>
    /// Takes and returns nothing; its effect can be observed only through later reads such as
    /// NumSourceFiles or HasChanged.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(31)]
    public virtual extern void ClearAll();

    /// <summary>
    /// Returns a raw int rather than bool, because the marshaler applies no bool conversion here;
    /// callers must compare against the component's own values.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(33)]
    public virtual extern int SourceExists([In] short nIndex);

    /// <summary>
    /// The total is a 32-bit signed int with no overflow handling on the managed side.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(34)]
    public virtual extern int TotalProcessBytes();

    /// <summary>
    /// Unlike AddSourceFile, this takes a position first and the name second, for example
    /// InsertSourceFile(0, name); both index and name pass through without checks.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(37)]
    public virtual extern void InsertSourceFile([In] short index, [In] [MarshalAs(UnmanagedType.BStr)] string filename);

    /// <summary>
    /// Both positions are shorts passed through as given; equal source and destination indices are
    /// not filtered out before the call.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(38)]
    public virtual extern void MoveSourceFile([In] short srcIndex, [In] short dstIndex);

    /// <summary>
    /// The returned BSTR is converted to a managed string and the native copy freed by the
    /// marshaler; a null BSTR comes back as null.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(39)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string ROMVersion();

    /// <summary>
    /// The index here is an int, unlike the short indices of the source-file members, so spine and
    /// manifest members accept the full 32-bit range; getter only, DispId 123.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(123)]
    public virtual extern int get_SpineItemFallbacks([In] int index);

    /// <summary>
    /// Same kind of count as get_SpineItemFallbacks, but keyed by a string idref instead of a
    /// position.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(124)]
    public virtual extern int get_ManifestItemFallbacks([In] [MarshalAs(UnmanagedType.BStr)] string idref);

    /// <summary>
    /// Read-only indexed accessor returning a string for an int position; the returned BSTR is
    /// freed by the marshaler after conversion.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(126)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string get_J_SpineItem([In] int index);

    /// <summary>
    /// String-keyed counterpart of get_J_SpineItem; the idref is sent as a temporary BSTR.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(127)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string get_J_ManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string idref);

    /// <summary>
    /// Takes two keys, an idref and an int position, so one call selects a single entry under that
    /// idref.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(128)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string get_J_FallbackItem([In] [MarshalAs(UnmanagedType.BStr)] string idref, [In] int index);

    /// <summary>
    /// Returns six values in one round trip; every out argument must be supplied, though out _
    /// discards work for unwanted ones. Each out string is copied from a BSTR the marshaler then
    /// frees, and settings is a plain int whose bits are not interpreted here.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(130)]
    public virtual extern void SpineItem([In] int index,
        [MarshalAs(UnmanagedType.BStr)] out string idref,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    /// <summary>
    /// Keyed by idref, so the idref out parameter of SpineItem is absent; the remaining five
    /// outputs come back in the same order.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(131)]
    public virtual extern void ManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string idref,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    /// <summary>
    /// Returns the same six outputs as SpineItem but reads by position; IProject2.NumManifestItems
    /// is the count exposed alongside it.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(132)]
    public virtual extern void ManifestItemByIndex([In] int index,
        [MarshalAs(UnmanagedType.BStr)] out string idref,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    /// <summary>
    /// Takes both an idref and a position, mirroring get_J_FallbackItem, and returns the same five
    /// outputs as ManifestItem.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(133)]
    public virtual extern void FallbackItem([In] [MarshalAs(UnmanagedType.BStr)] string idref,
        [In] int index,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    /// <summary>
    /// The inputs match ManifestItem's outputs except fbid, so this call has no parameter through
    /// which that value could be changed.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(134)]
    public virtual extern void UpdateManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string idref,
        [In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string mediatype,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings);

    /// <summary>
    /// The caller supplies no identifier; the one the component assigns is returned in pNewID as a
    /// newly converted string.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(135)]
    public virtual extern void AddSpineItem([In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string mediatype,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings,
        [MarshalAs(UnmanagedType.BStr)] out string pNewID);

    /// <summary>
    /// Same parameter list and order as AddSpineItem, returning the assigned identifier through
    /// pNewID.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(136)]
    public virtual extern void AddManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string mediatype,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings,
        [MarshalAs(UnmanagedType.BStr)] out string pNewID);

    /// <summary>
    /// Takes an existing id string first, then the same four inputs and out identifier as
    /// AddManifestItem; the media type parameter is named type here but sits in the same position.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(137)]
    public virtual extern void AddManifestFallback([In] [MarshalAs(UnmanagedType.BStr)] string id,
        [In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string type,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings,
        [MarshalAs(UnmanagedType.BStr)] out string pNewID);

    /// <summary>
    /// The result comes back through pID rather than a return value; a null BSTR from the component
    /// arrives as null.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(138)]
    public virtual extern void FindManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string href,
        [MarshalAs(UnmanagedType.BStr)] out string pID);

    /// <summary>
    /// Each out value is a separate VARIANT whose runtime type is chosen by the component, so check
    /// each one independently before casting.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(139)]
    public virtual extern void GetExternalFiles([MarshalAs(UnmanagedType.Struct)] out object pCSS,
        [MarshalAs(UnmanagedType.Struct)] out object pImages);

    /// <summary>
    /// Receives a filename that is sent as a temporary BSTR with no managed-side checks.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(140)]
    public virtual extern void LoadFromOEBFF([In] [MarshalAs(UnmanagedType.BStr)] string filename);

    /// <summary>
    /// Has no path argument, so it can work only with whatever the component already holds.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(141)]
    public virtual extern void UpdateOEBFF();

    /// <summary>
    /// The location string is passed through unchanged; no directory is created or checked before
    /// the call.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(142)]
    public virtual extern void ExtractOEBFFFiles([In] [MarshalAs(UnmanagedType.BStr)] string location);

    /// <summary>
    /// Same shape as ExtractOEBFFFiles, a single location string and no result, under DispId 143.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(143)]
    public virtual extern void ExtractOCFFiles([In] [MarshalAs(UnmanagedType.BStr)] string location);

    /// <summary>
    /// Same shape as the other Extract methods, under DispId 144.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(144)]
    public virtual extern void ExtractArchiveFiles([In] [MarshalAs(UnmanagedType.BStr)] string location);

    /// <summary>
    /// Takes no arguments, like UpdateOEBFF, so it works only on state already in the component.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(145)]
    public virtual extern void UpdateOCF();

    /// <summary>
    /// Parameterless like UpdateOCF; the result is visible only through later calls.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(146)]
    public virtual extern void UpdateArchive();

    /// <summary>
    /// Neither takes nor returns a value, so any effect can be seen only through later reads.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(207)]
    public virtual extern void NewUniqueID();

    /// <summary>
    /// Returns a raw int instead of bool; callers must compare against the component's own values
    /// rather than treat it as true or false.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(208)]
    public virtual extern int CheckISBN([In] [MarshalAs(UnmanagedType.BStr)] string ISBN);

    /// <summary>
    /// Input and result are separate BSTRs, so the caller's string is never changed; the result is
    /// a new string.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(209)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string CanonicalizeISBN([In] [MarshalAs(UnmanagedType.BStr)] string ISBN);

    /// <summary>
    /// Uses DispId 252, set apart from the other load methods; like them it takes a filename sent
    /// as a temporary BSTR.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(252)]
    public virtual extern void LoadFromOCF([In] [MarshalAs(UnmanagedType.BStr)] string filename);

    /// <summary>
    /// Calls through an IProject2 reference bind to this explicit implementation instead of the
    /// public OnStartPage, though both forward to the same native object.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.OnStartPage([In] [MarshalAs(UnmanagedType.IUnknown)] object piUnk);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.OnEndPage();

    /// <summary>
    /// This property is declared only as an explicit implementation, so a ProjectClass reference
    /// must be cast to IProject2 or IProject to reach it.
    /// </summary>
    extern string IProject2.ProjectFile
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// Get and set both cross as BSTRs; the setter's string is copied for the call and freed
    /// afterwards.
    /// </summary>
    extern string IProject2.BookFileName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// Read and written as a plain string; the managed side does not check that the directory
    /// exists.
    /// </summary>
    extern string IProject2.OutputDirectory
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.ErrorDirectory
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.BookID
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// Like the other string properties in this block, each read makes a new call and returns a
    /// fresh string.
    /// </summary>
    extern string IProject2.BookTitle
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.Category
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.SubCategory
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.AuthorFirstName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.AuthorMiddleName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.AuthorLastName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// An int-typed setting with get and set; its values are not interpreted on the managed side.
    /// </summary>
    extern int IProject2.Encrypt
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject2.Compress
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject2.Implode
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject2.UnderlineLinks
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    /// <summary>
    /// Short-typed, so values outside -32768 to 32767 must be narrowed by the caller before
    /// assignment.
    /// </summary>
    extern short IProject2.Zoom
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern short IProject2.CSS
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern short IProject2.WidowLines
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern short IProject2.OrphanLines
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    /// <summary>
    /// Get-only, so the count can change only through methods such as AddSourceFile,
    /// DeleteSourceFile or ResetSourceFiles.
    /// </summary>
    extern int IProject2.NumSourceFiles
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
    }

    /// <summary>
    /// A C# indexer taking a short position and a BSTR-marshaled string value; both directions make
    /// a native call with no managed range check.
    /// </summary>
    extern string IProject2.this[[In] short nIndex]
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// Has both get and set, so a caller can write the value directly rather than only read it.
    /// </summary>
    extern int IProject2.HasChanged
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject2.ErrorFeedback
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject2.BuildTarget
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern string IProject2.ContentFeedID
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.CurrentIssue
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern int IProject2.DeleteFallbacks
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject2.IsPeriodical
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    /// <summary>
    /// Get-only short with no setter declared in either interface block.
    /// </summary>
    extern short IProject2.ProjectFormat
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
    }

    /// <summary>
    /// Explicit IProject2 duplicate of the public ResetSourceFiles; which one runs depends only on
    /// the static type of the reference used.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.ResetSourceFiles();

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.AddSourceFile([In] [MarshalAs(UnmanagedType.BStr)] string newVal);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.DeleteSourceFile([In] short nIndex);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.Load([In] [MarshalAs(UnmanagedType.BStr)] string ProjFile);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.Save([In] [MarshalAs(UnmanagedType.BStr)] string ProjFile);

    /// <summary>
    /// FHidden is repeated on this explicit implementation, and pParams is again a VARIANT typed as
    /// object.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    extern void IProject2.GetBookParams([MarshalAs(UnmanagedType.Struct)] out object pParams);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.ClearAll();

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern int IProject2.SourceExists([In] short nIndex);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern int IProject2.TotalProcessBytes();

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.InsertSourceFile([In] short index, [In] [MarshalAs(UnmanagedType.BStr)] string filename);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.MoveSourceFile([In] short srcIndex, [In] short dstIndex);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IProject2.ROMVersion();

    /// <summary>
    /// InitialContent is declared in the IProject2 block but not in the IProject block, so an
    /// IProject reference cannot reach it.
    /// </summary>
    extern int IProject2.InitialContent
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern string IProject2.GlossaryFile
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// One of a run of string metadata properties found only in the IProject2 block; each get and
    /// set is a separate native call.
    /// </summary>
    extern string IProject2.Publisher
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.Imprint
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.CopyrightDate
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.PublishDate
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// The stored text is passed as given; CheckISBN and CanonicalizeISBN are public members and
    /// are not applied here.
    /// </summary>
    extern string IProject2.ISBN
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.ReferringISBN
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.BISAC
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.Keywords
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.ShortDescription
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.MediumDescription
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.LongDescription
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.TitleFileAs
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.AuthorFileAs
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.Language
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.MonoCover
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.GrayCover
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.ColorCover
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.TradeZones
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// Plain string get and set; the managed side does no parsing or formatting of the value.
    /// </summary>
    extern string IProject2.RetailPrices
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject2.CurrencyCodes
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// An int setting with get and set, not interpreted on the managed side.
    /// </summary>
    extern int IProject2.PriceBinding
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    /// <summary>
    /// Get-only count for use alongside ManifestItemByIndex, reachable only through IProject2.
    /// </summary>
    extern int IProject2.NumManifestItems
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
    }

    /// <summary>
    /// Explicit IProject2 form of SpineItem with identical marshaling, reached only through an
    /// IProject2 reference.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.SpineItem([In] int index,
        [MarshalAs(UnmanagedType.BStr)] out string idref,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.ManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string idref,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.ManifestItemByIndex([In] int index,
        [MarshalAs(UnmanagedType.BStr)] out string idref,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.FallbackItem([In] [MarshalAs(UnmanagedType.BStr)] string idref,
        [In] int index,
        [MarshalAs(UnmanagedType.BStr)] out string fullPath,
        [MarshalAs(UnmanagedType.BStr)] out string mediatype,
        [MarshalAs(UnmanagedType.BStr)] out string fbid,
        [MarshalAs(UnmanagedType.BStr)] out string desc,
        out int settings);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.UpdateManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string idref,
        [In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string mediatype,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.AddSpineItem([In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string mediatype,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings,
        [MarshalAs(UnmanagedType.BStr)] out string pNewID);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.AddManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string mediatype,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings,
        [MarshalAs(UnmanagedType.BStr)] out string pNewID);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.AddManifestFallback([In] [MarshalAs(UnmanagedType.BStr)] string id,
        [In] [MarshalAs(UnmanagedType.BStr)] string fullPath,
        [In] [MarshalAs(UnmanagedType.BStr)] string type,
        [In] [MarshalAs(UnmanagedType.BStr)] string desc,
        [In] int settings,
        [MarshalAs(UnmanagedType.BStr)] out string pNewID);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.FindManifestItem([In] [MarshalAs(UnmanagedType.BStr)] string href,
        [MarshalAs(UnmanagedType.BStr)] out string pID);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.GetExternalFiles([MarshalAs(UnmanagedType.Struct)] out object pCSS,
        [MarshalAs(UnmanagedType.Struct)] out object pImages);

    /// <summary>
    /// The IProject2 block ends at ExtractArchiveFiles; UpdateOCF, UpdateArchive, NewUniqueID,
    /// LoadFromOCF and the ISBN methods appear only as public members.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.LoadFromOEBFF([In] [MarshalAs(UnmanagedType.BStr)] string filename);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.UpdateOEBFF();

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.ExtractOEBFFFiles([In] [MarshalAs(UnmanagedType.BStr)] string location);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.ExtractOCFFiles([In] [MarshalAs(UnmanagedType.BStr)] string location);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject2.ExtractArchiveFiles([In] [MarshalAs(UnmanagedType.BStr)] string location);

    /// <summary>
    /// The IProject block is smaller than IProject2's: it has no spine, manifest or extended
    /// metadata members.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.OnStartPage([In] [MarshalAs(UnmanagedType.IUnknown)] object piUnk);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.OnEndPage();

    /// <summary>
    /// Same marshaling as IProject2.ProjectFile, but bound only when called through an IProject
    /// reference.
    /// </summary>
    extern string IProject.ProjectFile
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.BookFileName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.OutputDirectory
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.ErrorDirectory
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.BookID
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.BookTitle
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.Category
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.SubCategory
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.AuthorFirstName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.AuthorMiddleName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.AuthorLastName
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// Int-typed like its IProject2 counterpart; assignments pass straight to the component.
    /// </summary>
    extern int IProject.Encrypt
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject.Compress
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject.Implode
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject.UnderlineLinks
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern short IProject.Zoom
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern short IProject.CSS
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern short IProject.WidowLines
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern short IProject.OrphanLines
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    /// <summary>
    /// Get-only here too, with no setter in either interface.
    /// </summary>
    extern int IProject.NumSourceFiles
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
    }

    /// <summary>
    /// Same short-indexed string indexer as in IProject2, reached only through an IProject
    /// reference.
    /// </summary>
    extern string IProject.this[[In] short nIndex]
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    /// <summary>
    /// Explicit IProject form of ResetSourceFiles; it forwards to the same native object as the
    /// public method.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.ResetSourceFiles();

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.AddSourceFile([In] [MarshalAs(UnmanagedType.BStr)] string newVal);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.DeleteSourceFile([In] short nIndex);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.Load([In] [MarshalAs(UnmanagedType.BStr)] string ProjFile);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.Save([In] [MarshalAs(UnmanagedType.BStr)] string ProjFile);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    extern void IProject.GetBookParams([MarshalAs(UnmanagedType.Struct)] out object pParams);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.ClearAll();

    /// <summary>
    /// HasChanged sits between methods in this block, but member order inside a ComImport class
    /// does not affect calls; the interface's own declaration sets each member's slot.
    /// </summary>
    extern int IProject.HasChanged
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern int IProject.SourceExists([In] short nIndex);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern int IProject.TotalProcessBytes();

    /// <summary>
    /// An int setting with get and set, placed here among methods like HasChanged.
    /// </summary>
    extern int IProject.ErrorFeedback
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.InsertSourceFile([In] short index, [In] [MarshalAs(UnmanagedType.BStr)] string filename);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IProject.MoveSourceFile([In] short srcIndex, [In] short dstIndex);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IProject.ROMVersion();

    /// <summary>
    /// Int-typed with get and set, the same as IProject2.BuildTarget.
    /// </summary>
    extern int IProject.BuildTarget
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern string IProject.ContentFeedID
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern string IProject.CurrentIssue
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        get;
        [MethodImpl(MethodImplOptions.InternalCall)]
        [param: In]
        [param: MarshalAs(UnmanagedType.BStr)]
        set;
    }

    extern int IProject.DeleteFallbacks
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    extern int IProject.IsPeriodical
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
        [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set;
    }

    /// <summary>
    /// Get-only short, the last member reachable through IProject.
    /// </summary>
    extern short IProject.ProjectFormat
    {
        [MethodImpl(MethodImplOptions.InternalCall)] get;
    }
}
