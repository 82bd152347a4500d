/*
 * Declares the managed view of an existing COM project object, so .NET code can read and write
 * book metadata, build options and an ordered list of source files through COM interop. Because of
 * ComImport, no managed class implements it: the runtime wraps a COM object obtained elsewhere and
 * routes each call to that object through the interface identified by the GUID. The dual flags
 * allow calls either through the vtable or through IDispatch by DispId, so the declaration order
 * of members and their DispIds must match the COM type library. Source-file entries are addressed
 * by a 16-bit index, and several per-entry status values are read and written by methods that take
 * the same index.
 */
namespace NordaNex {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// FDual with FDispatchable marks a dual interface, reachable by vtable slot or by IDispatch
    /// name and DispId. The GUID is the interface ID the runtime asks for with QueryInterface, so
    /// if it differs from the COM object's, casting the object to IProject throws
    /// InvalidCastException. Members must stay in this order, because vtable slots follow
    /// declaration order and moving one shifts every later call.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [GuidAttribute("2B5B5070-3A0C-11D3-A6F6-00104B2947FB")]
    [ComImportAttribute()]
    public interface IProject {
        
        /// <summary>
        /// The DispIds on the two page methods lie outside the 1 to 45 range the other members use.
        /// piUnk is marshaled as a raw IUnknown pointer, so any COM-visible object can be passed,
        /// and the COM side decides how to use it. These first two members take the first two
        /// vtable slots after IDispatch.
        /// </summary>
        [DispId(1610743808)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnStartPage(
                        [In()]
                        [MarshalAs(UnmanagedType.IUnknown)]
                        object piUnk);
        
        /// <summary>
        /// Takes no arguments. As with every member here, the MethodImpl flags mean the body is
        /// supplied by the runtime's COM call stub, and a failing HRESULT is turned into a managed
        /// exception rather than returned.
        /// </summary>
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnEndPage();

        /// <summary>
        /// The getter and setter share DispId 1, which is how IDispatch pairs a property's get and
        /// put halves. The getter's BSTR is copied into a managed string and then freed, and the
        /// setter marshals the string one way only, into COM. Every string property below follows
        /// the same pattern.
        /// </summary>
        [DispId(1)]
        string ProjectFile {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Held as a separate value from ProjectFile, with its own DispId, so setting one does
        /// nothing to the other on the managed side.
        /// </summary>
        [DispId(2)]
        string BookFileName {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// The directory properties are plain BSTRs. The interface does not check that the path
        /// exists or is well formed; any check happens inside the COM object.
        /// </summary>
        [DispId(3)]
        string OutputDirectory {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(4)]
        string ErrorDirectory {
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// The book identity and author fields from here to AuthorLastName are independent string
        /// properties, each with its own DispId from 5 to 11.
        /// </summary>
        [DispId(5)]
        string BookID {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(6)]
        string BookTitle {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(7)]
        string Category {
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(8)]
        string SubCategory {
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(9)]
        string AuthorFirstName {
            [DispId(9)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(9)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(10)]
        string AuthorMiddleName {
            [DispId(10)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(10)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(11)]
        string AuthorLastName {
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Encrypt, Compress, Implode, UnderlineLinks and the other int options pass through as
        /// 32-bit signed integers rather than bool. Any value from int.MinValue to int.MaxValue
        /// reaches COM unchanged, and the COM object decides what each value means.
        /// </summary>
        [DispId(12)]
        int Encrypt {
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(12)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        [DispId(13)]
        int Compress {
            [DispId(13)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(13)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        [DispId(14)]
        int Implode {
            [DispId(14)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(14)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        [DispId(15)]
        int UnderlineLinks {
            [DispId(15)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(15)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Zoom, CSS, WidowLines and OrphanLines are 16-bit shorts, so assigned values must fit in
        /// -32768 to 32767. C# rejects a larger constant at compile time, and an unchecked cast
        /// from int wraps, for example 40000 becomes -25536.
        /// </summary>
        [DispId(16)]
        short Zoom {
            [DispId(16)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(16)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        [DispId(17)]
        short CSS {
            [DispId(17)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(17)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        [DispId(18)]
        short WidowLines {
            [DispId(18)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(18)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        [DispId(19)]
        short OrphanLines {
            [DispId(19)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(19)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Read-only, since only a getter is declared. Managed code cannot assign the count
        /// directly and can only change the list through the methods further down.
        /// </summary>
        [DispId(20)]
        int NumSourceFiles {
            [DispId(20)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }

        /// <summary>
        /// IndexerName gives this indexer the metadata name SourceFile, so IDispatch callers see a
        /// property of that name. C# callers write project[n] instead. The index is a short, so at
        /// most 32768 non-negative positions can be addressed. Get and set share DispId 21.
        /// </summary>
        [IndexerName("SourceFile")]
        [DispId(21)]
        string this[
        [In()]
        short nIndex] {
            // Returns the entry's text as a BSTR, which is copied into a managed string.
            [DispId(21)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(21)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Takes no arguments and returns nothing, so callers learn the effect only by reading
        /// NumSourceFiles or the indexer afterwards.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetSourceFiles();
        
        /// <summary>
        /// Appends by name only. No index is passed, so the COM object chooses where the new entry
        /// goes.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddSourceFile(
                        [In()]
                        [MarshalAs(UnmanagedType.BStr)]
                        string newVal);

        /// <summary>
        /// C# cannot declare an indexed property other than the default indexer, so HtmlStatus
        /// appears as a getter and setter method pair marked SpecialName that share DispId 24.
        /// nIndex selects the entry and the result is a 16-bit status value.
        /// </summary>
        [DispId(24)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        short get_HtmlStatus(
                        [In()]
                        short nIndex);
        /// <summary>
        /// The index comes first and the new value last, matching the COM put convention in which
        /// the assigned value is the final argument.
        /// </summary>
        [DispId(24)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        void set_HtmlStatus(
                        [In()]
                        short nIndex, 
                        [In()]
                        short pVal);
        
        /// <summary>
        /// Removes by position. The index is marshaled as a 16-bit value into COM, and any bounds
        /// check happens on the COM side, where an out-of-range index would show up as an
        /// exception.
        /// </summary>
        [DispId(25)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteSourceFile(
                        [In()]
                        short nIndex);
        
        /// <summary>
        /// The path is passed in as a BSTR. The interface itself reads no file; the COM object does
        /// the loading.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Load(
                        [In()]
                        [MarshalAs(UnmanagedType.BStr)]
                        string ProjFile);
        
        /// <summary>
        /// Takes its own path argument, so a save is not bound to whatever ProjectFile currently
        /// holds, at least as far as this declaration shows.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Save(
                        [In()]
                        [MarshalAs(UnmanagedType.BStr)]
                        string ProjFile);

        /// <summary>
        /// IncludeStatus follows the same SpecialName getter and setter pattern as HtmlStatus,
        /// under DispId 28, with one 16-bit value per source-file index.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        short get_IncludeStatus(
                        [In()]
                        short nIndex);
        /// <summary>
        /// The index comes first and the value last, as in set_HtmlStatus.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        void set_IncludeStatus(
                        [In()]
                        short nIndex, 
                        [In()]
                        short pVal);

        /// <summary>
        /// DirtyStatus is a third per-entry status under DispId 29, read and written through the
        /// same index-based pair of methods.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        short get_DirtyStatus(
                        [In()]
                        short nIndex);
        /// <summary>
        /// Writes one entry's dirty value. This is separate from the project-wide HasChanged
        /// property below.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        void set_DirtyStatus(
                        [In()]
                        short nIndex, 
                        [In()]
                        short pVal);
        
        /// <summary>
        /// TypeLibFuncFlags.FHidden means type-library browsers do not list this method. The
        /// result comes back as a VARIANT in an out object. Its runtime type is whatever the COM
        /// object fills in, so callers must check it before casting.
        /// </summary>
        [DispId(30)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        void GetBookParams(
                        [MarshalAs(UnmanagedType.Struct)] out object pParams);
        
        /// <summary>
        /// Takes no arguments. Its effect on the properties and the source list is defined inside
        /// the COM object.
        /// </summary>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClearAll();

        /// <summary>
        /// A read-write int, so callers can set it themselves as well as read it, for example
        /// resetting it after a save.
        /// </summary>
        [DispId(32)]
        int HasChanged {
            [DispId(32)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(32)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Returns an int rather than bool. Callers should compare it with zero rather than
        /// expecting exactly 1.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int SourceExists(
                        [In()]
                        short nIndex);
        
        /// <summary>
        /// The result is a 32-bit signed int, so a total above 2,147,483,647 cannot be represented
        /// in this return value.
        /// </summary>
        [DispId(34)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int TotalProcessBytes();

        /// <summary>
        /// Only a getter is declared for SourceFileSize, so it is a read-only per-entry value. Its
        /// result is an int, like TotalProcessBytes.
        /// </summary>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        int get_SourceFileSize(
                        [In()]
                        short index);

        /// <summary>
        /// A read-write int option with DispId 36.
        /// </summary>
        [DispId(36)]
        int ErrorFeedback {
            [DispId(36)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(36)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Unlike AddSourceFile, this takes an explicit position. The 16-bit index comes first and
        /// the BSTR file name second.
        /// </summary>
        [DispId(37)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void InsertSourceFile(
                        [In()]
                        short index, 
                        [In()]
                        [MarshalAs(UnmanagedType.BStr)]
                        string filename);
        
        /// <summary>
        /// Both positions are 16-bit indexes into the same source list. Bounds handling is left to
        /// the COM object.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MoveSourceFile(
                        [In()]
                        short srcIndex, 
                        [In()]
                        short dstIndex);
        
        /// <summary>
        /// Declared as a method rather than a read-only property, so IDispatch callers invoke it
        /// instead of getting it. The BSTR result is copied into a managed string.
        /// </summary>
        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ROMVersion();

        /// <summary>
        /// A read-write int. The set of valid targets is not expressed in the type.
        /// </summary>
        [DispId(40)]
        int BuildTarget {
            [DispId(40)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(40)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        /// <summary>
        /// ContentFeedID and CurrentIssue are ordinary read-write BSTR properties with DispIds 41
        /// and 42.
        /// </summary>
        [DispId(41)]
        string ContentFeedID {
            [DispId(41)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(41)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(42)]
        string CurrentIssue {
            [DispId(42)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(42)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// DeleteFallbacks and IsPeriodical are int options like the ones above, passed through as
        /// full 32-bit values.
        /// </summary>
        [DispId(43)]
        int DeleteFallbacks {
            [DispId(43)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(43)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        [DispId(44)]
        int IsPeriodical {
            [DispId(44)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [DispId(44)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Read-only short. It has no setter, so the format can be observed through this interface
        /// but not chosen.
        /// </summary>
        [DispId(45)]
        short ProjectFormat {
            [DispId(45)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
    }
}
