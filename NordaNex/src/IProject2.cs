/*
 * Declares the managed side of a COM dual interface, so .NET code can drive a project object that
 * lives in unmanaged code. By its members, that object holds book metadata strings and numeric
 * settings, a list of source files with per-file status values, and spine, manifest and fallback
 * item collections. Callers get an instance from a COM object and then read or write the
 * properties and call methods; every call crosses into unmanaged code. Strings cross as BSTR and
 * out objects as VARIANT. Because the interface is ComImport and dual, managed calls bind to
 * vtable slots by declaration position, so members must not be reordered, inserted or removed.
 */
namespace NordaNex {
    /// <summary>
    /// ComImport marks this as an interface implemented by an unmanaged COM object. Instances come
    /// from casting a runtime-callable wrapper, never from a managed class. The Guid must equal the
    /// IID the COM object answers to in QueryInterface; if it does not, the cast throws
    /// InvalidCastException. FDual together with FDispatchable means the same members can be
    /// reached early-bound through the vtable or late-bound through IDispatch using the DispId
    /// values below.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("E39E4B60-D886-4B70-80D1-1C49915D39AF")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IProject2 {
        /// <summary>
        /// The argument is marshaled as a raw IUnknown pointer, so any COM-visible object can be
        /// passed, and null passes a null pointer. No member here sets PreserveSig, so a failing
        /// HRESULT from this or any other call is thrown as an exception rather than returned. The
        /// DispIds of this method and OnEndPage lie far outside the small numbers used by the rest.
        /// For late-bound callers they must match the type library exactly.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610743808)]
        void OnStartPage([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IUnknown)] object piUnk);
        
        [System.Runtime.InteropServices.DispId(1610743809)]
        void OnEndPage();
        
        /// <summary>
        /// Each string property is a get/set pair marshaled as BSTR. The marshaler converts the
        /// getter's returned BSTR to a managed string and frees it. The setter's value is passed in
        /// only and is never copied back. Each accessor takes its own vtable slot, while both share
        /// one DispId for late binding.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        string ProjectFile { [System.Runtime.InteropServices.DispId(1)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(1)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        /// <summary>
        /// DispIds 1 through 21 rise with declaration position up to the indexer, but later members
        /// break that pattern. This shows that vtable slots come from position in this interface,
        /// not from DispId numbers.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        string BookFileName { [System.Runtime.InteropServices.DispId(2)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(2)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(3)]
        string OutputDirectory { [System.Runtime.InteropServices.DispId(3)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(3)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(4)]
        string ErrorDirectory { [System.Runtime.InteropServices.DispId(4)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(4)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(5)]
        string BookID { [System.Runtime.InteropServices.DispId(5)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(5)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(6)]
        string BookTitle { [System.Runtime.InteropServices.DispId(6)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(6)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(7)]
        string Category { [System.Runtime.InteropServices.DispId(7)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(7)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(8)]
        string SubCategory { [System.Runtime.InteropServices.DispId(8)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(8)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(9)]
        string AuthorFirstName { [System.Runtime.InteropServices.DispId(9)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(9)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(10)]
        string AuthorMiddleName { [System.Runtime.InteropServices.DispId(10)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(10)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(11)]
        string AuthorLastName { [System.Runtime.InteropServices.DispId(11)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(11)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        /// <summary>
        /// Encrypt, Compress, Implode and UnderlineLinks are plain 32-bit ints, not bool. The
        /// integers that cross the boundary are whatever the COM object defines, and no conversion
        /// to true or false happens here.
        /// </summary>
        [System.Runtime.InteropServices.DispId(12)]
        int Encrypt { [System.Runtime.InteropServices.DispId(12)] get; [System.Runtime.InteropServices.DispId(12)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(13)]
        int Compress { [System.Runtime.InteropServices.DispId(13)] get; [System.Runtime.InteropServices.DispId(13)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(14)]
        int Implode { [System.Runtime.InteropServices.DispId(14)] get; [System.Runtime.InteropServices.DispId(14)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(15)]
        int UnderlineLinks { [System.Runtime.InteropServices.DispId(15)] get; [System.Runtime.InteropServices.DispId(15)] [param: System.Runtime.InteropServices.In()] set; }
        
        /// <summary>
        /// Zoom, CSS, WidowLines and OrphanLines are 16-bit. Assigning a larger int needs an
        /// explicit cast, which wraps silently in an unchecked context: (short)40000 becomes 40000
        /// - 65536 = -25536 before the setter ever sees it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(16)]
        short Zoom { [System.Runtime.InteropServices.DispId(16)] get; [System.Runtime.InteropServices.DispId(16)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(17)]
        short CSS { [System.Runtime.InteropServices.DispId(17)] get; [System.Runtime.InteropServices.DispId(17)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(18)]
        short WidowLines { [System.Runtime.InteropServices.DispId(18)] get; [System.Runtime.InteropServices.DispId(18)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(19)]
        short OrphanLines { [System.Runtime.InteropServices.DispId(19)] get; [System.Runtime.InteropServices.DispId(19)] [param: System.Runtime.InteropServices.In()] set; }
        
        /// <summary>
        /// A read-only count with no setter, so managed code can change it only by calling other
        /// members of the object. The indexer and status accessors below take a short index, so
        /// entries past 32767 cannot be addressed through them even if the count goes higher.
        /// </summary>
        [System.Runtime.InteropServices.DispId(20)]
        int NumSourceFiles { [System.Runtime.InteropServices.DispId(20)] get; }
        
        /// <summary>
        /// IndexerName makes the compiler emit the accessors as get_SourceFile and set_SourceFile
        /// instead of get_Item and set_Item. C# code still writes project[n], while late-bound
        /// callers see a property named SourceFile with DispId 21. Renaming or removing the
        /// attribute changes the emitted method names.
        /// </summary>
        [System.Runtime.CompilerServices.IndexerName("SourceFile")]
        [System.Runtime.InteropServices.DispId(21)]
        string this[[System.Runtime.InteropServices.In()] short nIndex] { [System.Runtime.InteropServices.DispId(21)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(21)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        /// <summary>
        /// C# cannot declare a named property that takes a parameter. So the indexed HtmlStatus
        /// property appears as an explicit get_ and set_ method pair sharing DispId 24. Each method
        /// keeps its own vtable slot, and moving either one shifts every slot after it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(24)]
        short get_HtmlStatus([System.Runtime.InteropServices.In()] short nIndex);

        /// <summary>
        /// The index comes first and the value last, which mirrors the COM put accessor layout
        /// where the property value is the final argument. Swapping the two would pass the value as
        /// the index.
        /// </summary>
        [System.Runtime.InteropServices.DispId(24)]
        void set_HtmlStatus([System.Runtime.InteropServices.In()] short nIndex, [System.Runtime.InteropServices.In()] short pVal);
        
        /// <summary>
        /// Same get_/set_ pairing as HtmlStatus, here under DispId 28, with the same short index
        /// and 16-bit value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(28)]
        short get_IncludeStatus([System.Runtime.InteropServices.In()] short nIndex);

        [System.Runtime.InteropServices.DispId(28)]
        void set_IncludeStatus([System.Runtime.InteropServices.In()] short nIndex, [System.Runtime.InteropServices.In()] short pVal);
        
        /// <summary>
        /// A third indexed pair in the same shape, under DispId 29. All three status pairs take a
        /// short index that matches the SourceFile indexer, so one index value can be used across
        /// them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(29)]
        short get_DirtyStatus([System.Runtime.InteropServices.In()] short nIndex);

        [System.Runtime.InteropServices.DispId(29)]
        void set_DirtyStatus([System.Runtime.InteropServices.In()] short nIndex, [System.Runtime.InteropServices.In()] short pVal);
        
        /// <summary>
        /// Unlike NumSourceFiles this int is settable, so a caller can overwrite it directly as
        /// well as read it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(32)]
        int HasChanged { [System.Runtime.InteropServices.DispId(32)] get; [System.Runtime.InteropServices.DispId(32)] [param: System.Runtime.InteropServices.In()] set; }
        
        /// <summary>
        /// A getter with no set_ partner, so the size is read-only from managed code. The parameter
        /// is called index rather than nIndex but has the same short type as the other source-file
        /// accessors. The 32-bit return cannot express a value above 2147483647.
        /// </summary>
        [System.Runtime.InteropServices.DispId(35)]
        int get_SourceFileSize([System.Runtime.InteropServices.In()] short index);
        
        /// <summary>
        /// ErrorFeedback and BuildTarget are settable 32-bit ints. Any value in int range is passed
        /// through unchanged, and the interface itself applies no validation.
        /// </summary>
        [System.Runtime.InteropServices.DispId(36)]
        int ErrorFeedback { [System.Runtime.InteropServices.DispId(36)] get; [System.Runtime.InteropServices.DispId(36)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(40)]
        int BuildTarget { [System.Runtime.InteropServices.DispId(40)] get; [System.Runtime.InteropServices.DispId(40)] [param: System.Runtime.InteropServices.In()] set; }
        
        /// <summary>
        /// ContentFeedID and CurrentIssue follow the same BSTR get/set pattern as the metadata
        /// strings above, under DispIds 41 and 42.
        /// </summary>
        [System.Runtime.InteropServices.DispId(41)]
        string ContentFeedID { [System.Runtime.InteropServices.DispId(41)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(41)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(42)]
        string CurrentIssue { [System.Runtime.InteropServices.DispId(42)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(42)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        /// <summary>
        /// DeleteFallbacks and IsPeriodical are settable ints like Encrypt, with no bool
        /// conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispId(43)]
        int DeleteFallbacks { [System.Runtime.InteropServices.DispId(43)] get; [System.Runtime.InteropServices.DispId(43)] [param: System.Runtime.InteropServices.In()] set; }
        
        [System.Runtime.InteropServices.DispId(44)]
        int IsPeriodical { [System.Runtime.InteropServices.DispId(44)] get; [System.Runtime.InteropServices.DispId(44)] [param: System.Runtime.InteropServices.In()] set; }
        
        /// <summary>
        /// Read-only and 16-bit. A managed caller can inspect the format value but cannot assign
        /// one through this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(45)]
        short ProjectFormat { [System.Runtime.InteropServices.DispId(45)] get; }
        
        /// <summary>
        /// DispIds 22 and 23 are declared here, after 45, because vtable position and DispId
        /// numbering are independent. A late-bound caller finds these methods by number wherever
        /// they are declared.
        /// </summary>
        [System.Runtime.InteropServices.DispId(22)]
        void ResetSourceFiles();
        
        /// <summary>
        /// Takes a single path marshaled as an in-only BSTR. The caller keeps ownership of its
        /// managed string, and the marshaler frees the temporary BSTR after the call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispId(23)]
        void AddSourceFile([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string newVal);
        
        /// <summary>
        /// Deletion takes the same short index as the SourceFile indexer and the status accessors.
        /// </summary>
        [System.Runtime.InteropServices.DispId(25)]
        void DeleteSourceFile([System.Runtime.InteropServices.In()] short nIndex);
        
        /// <summary>
        /// Load and Save each take a project file path as a BSTR. Any failing HRESULT from the
        /// object, for example on a path it cannot use, becomes an exception, typically
        /// COMException. Callers therefore need try/catch around these calls rather than a return
        /// value check.
        /// </summary>
        [System.Runtime.InteropServices.DispId(26)]
        void Load([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProjFile);
        
        [System.Runtime.InteropServices.DispId(27)]
        void Save([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProjFile);
        
        /// <summary>
        /// UnmanagedType.Struct on an out object means the callee fills a VARIANT. The marshaler
        /// converts it to the matching managed value, such as a string, boxed number, array or COM
        /// wrapper, and then clears the VARIANT. FHidden only hides the member from type-library
        /// browsers and does not block calls from managed code.
        /// </summary>
        [System.Runtime.InteropServices.DispId(30)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void GetBookParams([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object pParams);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so its only visible effect is on the state held
        /// by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(31)]
        void ClearAll();
        
        /// <summary>
        /// Returns an int rather than bool. A caller testing it must compare against the integers
        /// the object returns instead of assuming exactly 0 and 1.
        /// </summary>
        [System.Runtime.InteropServices.DispId(33)]
        int SourceExists([System.Runtime.InteropServices.In()] short nIndex);
        
        /// <summary>
        /// Declared as a method, not a property, so it takes its own single vtable slot and is
        /// called with parentheses. Its 32-bit return tops out at 2147483647.
        /// </summary>
        [System.Runtime.InteropServices.DispId(34)]
        int TotalProcessBytes();
        
        /// <summary>
        /// Insert takes the position first and the path second; Move takes a source and a
        /// destination index. Both use short indices like the other source-file members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(37)]
        void InsertSourceFile([System.Runtime.InteropServices.In()] short index, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string filename);
        
        [System.Runtime.InteropServices.DispId(38)]
        void MoveSourceFile([System.Runtime.InteropServices.In()] short srcIndex, [System.Runtime.InteropServices.In()] short dstIndex);
        
        /// <summary>
        /// A method returning a BSTR; the marshaler converts it to a managed string and frees the
        /// unmanaged copy.
        /// </summary>
        [System.Runtime.InteropServices.DispId(39)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ROMVersion();
        
        /// <summary>
        /// A second block of DispIds begins at 100 and runs to 144 at the end of the interface. It
        /// is separate from the 1 to 45 block above, and both blocks must stay aligned with the
        /// type library for late-bound callers.
        /// </summary>
        [System.Runtime.InteropServices.DispId(100)]
        int InitialContent { [System.Runtime.InteropServices.DispId(100)] get; [System.Runtime.InteropServices.DispId(100)] [param: System.Runtime.InteropServices.In()] set; }
        
        /// <summary>
        /// GlossaryFile through CurrencyCodes are all BSTR get/set properties with consecutive
        /// DispIds 101 to 121, in the same order as they are declared.
        /// </summary>
        [System.Runtime.InteropServices.DispId(101)]
        string GlossaryFile { [System.Runtime.InteropServices.DispId(101)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(101)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(102)]
        string Publisher { [System.Runtime.InteropServices.DispId(102)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(102)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(103)]
        string Imprint { [System.Runtime.InteropServices.DispId(103)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(103)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(104)]
        string CopyrightDate { [System.Runtime.InteropServices.DispId(104)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(104)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(105)]
        string PublishDate { [System.Runtime.InteropServices.DispId(105)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(105)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(106)]
        string ISBN { [System.Runtime.InteropServices.DispId(106)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(106)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(107)]
        string ReferringISBN { [System.Runtime.InteropServices.DispId(107)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(107)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(108)]
        string BISAC { [System.Runtime.InteropServices.DispId(108)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(108)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(109)]
        string Keywords { [System.Runtime.InteropServices.DispId(109)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(109)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(110)]
        string ShortDescription { [System.Runtime.InteropServices.DispId(110)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(110)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(111)]
        string MediumDescription { [System.Runtime.InteropServices.DispId(111)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(111)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(112)]
        string LongDescription { [System.Runtime.InteropServices.DispId(112)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(112)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(113)]
        string TitleFileAs { [System.Runtime.InteropServices.DispId(113)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(113)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(114)]
        string AuthorFileAs { [System.Runtime.InteropServices.DispId(114)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(114)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(115)]
        string Language { [System.Runtime.InteropServices.DispId(115)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(115)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(116)]
        string MonoCover { [System.Runtime.InteropServices.DispId(116)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(116)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(117)]
        string GrayCover { [System.Runtime.InteropServices.DispId(117)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(117)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(118)]
        string ColorCover { [System.Runtime.InteropServices.DispId(118)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(118)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(119)]
        string TradeZones { [System.Runtime.InteropServices.DispId(119)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(119)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(120)]
        string RetailPrices { [System.Runtime.InteropServices.DispId(120)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(120)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        [System.Runtime.InteropServices.DispId(121)]
        string CurrencyCodes { [System.Runtime.InteropServices.DispId(121)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.InteropServices.DispId(121)] [param: System.Runtime.InteropServices.In()] [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
        
        /// <summary>
        /// A settable 32-bit int, unlike the string-valued price members just above it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(122)]
        int PriceBinding { [System.Runtime.InteropServices.DispId(122)] get; [System.Runtime.InteropServices.DispId(122)] [param: System.Runtime.InteropServices.In()] set; }
        
        /// <summary>
        /// From here the item members take int indices rather than short, so they are not bounded
        /// at 32767 like the source-file members. There is no set_ partner, so this count of
        /// fallbacks per spine position is read-only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(123)]
        int get_SpineItemFallbacks([System.Runtime.InteropServices.In()] int index);
        
        /// <summary>
        /// The manifest variant is keyed by an idref string instead of a position, so the same
        /// question can be asked for any manifest item whose id the caller holds.
        /// </summary>
        [System.Runtime.InteropServices.DispId(124)]
        int get_ManifestItemFallbacks([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idref);
        
        /// <summary>
        /// Read-only int count. Together with ManifestItemByIndex it gives a way to step through
        /// manifest entries by position.
        /// </summary>
        [System.Runtime.InteropServices.DispId(125)]
        int NumManifestItems { [System.Runtime.InteropServices.DispId(125)] get; }
        
        /// <summary>
        /// Three read-only lookups, each returning a single BSTR: by spine index, by manifest
        /// idref, and by idref plus fallback index. They are exposed as get_ methods without set_
        /// partners.
        /// </summary>
        [System.Runtime.InteropServices.DispId(126)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_J_SpineItem([System.Runtime.InteropServices.In()] int index);
        
        [System.Runtime.InteropServices.DispId(127)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_J_ManifestItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idref);
        
        [System.Runtime.InteropServices.DispId(128)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_J_FallbackItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idref, [System.Runtime.InteropServices.In()] int index);
        
        /// <summary>
        /// Returns five strings and an int through out parameters in one call instead of several
        /// property reads. The callee allocates each out BSTR, and the marshaler converts and frees
        /// it. The caller must supply a variable for all six outputs even when it needs only one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(130)]
        void SpineItem([System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string idref, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fullPath, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string mediatype, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fbid, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string desc, out int settings);
        
        /// <summary>
        /// Same outputs as SpineItem except idref, which becomes the input key, so the lookup is by
        /// id rather than by position.
        /// </summary>
        [System.Runtime.InteropServices.DispId(131)]
        void ManifestItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idref, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fullPath, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string mediatype, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fbid, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string desc, out int settings);
        
        /// <summary>
        /// Like SpineItem it also returns the item's idref, but it indexes the manifest. The
        /// returned idref can then be passed to ManifestItem, FallbackItem,
        /// get_ManifestItemFallbacks or UpdateManifestItem.
        /// </summary>
        [System.Runtime.InteropServices.DispId(132)]
        void ManifestItemByIndex([System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string idref, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fullPath, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string mediatype, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fbid, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string desc, out int settings);
        
        /// <summary>
        /// Takes an idref plus an int index into that item's fallbacks and returns the same five
        /// values as ManifestItem.
        /// </summary>
        [System.Runtime.InteropServices.DispId(133)]
        void FallbackItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idref, [System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fullPath, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string mediatype, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string fbid, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string desc, out int settings);
        
        /// <summary>
        /// All inputs are in-only. Unlike the read methods it takes no fbid argument, so an item's
        /// fallback id cannot be set through this call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(134)]
        void UpdateManifestItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idref, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fullPath, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string mediatype, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string desc, [System.Runtime.InteropServices.In()] int settings);
        
        /// <summary>
        /// The caller passes path, media type, description and settings, and receives the new
        /// item's id through the pNewID out BSTR. That id is the key for later idref-based calls.
        /// </summary>
        [System.Runtime.InteropServices.DispId(135)]
        void AddSpineItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fullPath, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string mediatype, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string desc, [System.Runtime.InteropServices.In()] int settings, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string pNewID);
        
        /// <summary>
        /// Same parameter layout and out id as AddSpineItem, but under DispId 136. The two must
        /// keep their own vtable slots even though their signatures are identical.
        /// </summary>
        [System.Runtime.InteropServices.DispId(136)]
        void AddManifestItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fullPath, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string mediatype, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string desc, [System.Runtime.InteropServices.In()] int settings, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string pNewID);
        
        /// <summary>
        /// Adds a fallback for the item named by id. It returns the new fallback's id through
        /// pNewID, in the same way as the other add methods.
        /// </summary>
        [System.Runtime.InteropServices.DispId(137)]
        void AddManifestFallback([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string id, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fullPath, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string type, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string desc, [System.Runtime.InteropServices.In()] int settings, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string pNewID);
        
        /// <summary>
        /// Maps an href string to an id through an out BSTR, so a caller holding only a path can
        /// reach the idref-based members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(138)]
        void FindManifestItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string href, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string pID);
        
        /// <summary>
        /// Fills two VARIANTs in one call. Each is converted to a managed object, such as an array
        /// or a boxed value, according to its VARIANT type, and then cleared by the marshaler.
        /// </summary>
        [System.Runtime.InteropServices.DispId(139)]
        void GetExternalFiles([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object pCSS, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object pImages);
        
        /// <summary>
        /// LoadFromOEBFF takes a filename and UpdateOEBFF takes no arguments. Any failing HRESULT
        /// from either one becomes an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispId(140)]
        void LoadFromOEBFF([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string filename);
        
        [System.Runtime.InteropServices.DispId(141)]
        void UpdateOEBFF();
        
        /// <summary>
        /// ExtractOEBFFFiles, ExtractOCFFiles and ExtractArchiveFiles each take a single BSTR
        /// location and return nothing. A failing HRESULT from any of them surfaces as an exception
        /// in the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispId(142)]
        void ExtractOEBFFFiles([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string location);
        
        [System.Runtime.InteropServices.DispId(143)]
        void ExtractOCFFiles([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string location);
        
        [System.Runtime.InteropServices.DispId(144)]
        void ExtractArchiveFiles([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string location);
    }
}
