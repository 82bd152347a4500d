using System.Runtime.InteropServices;

namespace NordaNex;

/// <summary>
/// The builder coclass. Unlike ProjectClass it is a managed wrapper, not a ComImport class: Mono
/// raises no events through a ComImport class. It creates the native builder itself, forwards every
/// member to it, and connects its events through an _IBuilderEvents_EventProvider made on it.
/// </summary>
[ClassInterface(ClassInterfaceType.None)]
[ComSourceInterfaces("NordaNex._IBuilderEvents\0\0")]
public class BuilderClass : Builder
{
    /// <summary>
    /// The native builder. This CLSID is the assembly's own, not one taken from the engine's type
    /// library.
    /// </summary>
    [ComImport]
    [Guid("909E9F3C-ECC8-4AF3-9C38-6A981D637E7A")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    private class NativeBuilderClass
    {
    }

    private readonly IBuilder4 m_Builder;
    private readonly _IBuilderEvents_Event m_Events;

    public BuilderClass()
    {
        object native = new NativeBuilderClass();
        m_Builder = (IBuilder4)native;
        m_Events = new _IBuilderEvents_EventProvider(native);
    }

    /// <summary>
    /// IBuilder4 does not declare TargetDevice, so it is reached through IBuilder2. It is public so
    /// that a late-bound set on a Builder finds it.
    /// </summary>
    public int TargetDevice
    {
        get => ((IBuilder2)m_Builder).TargetDevice;
        set => ((IBuilder2)m_Builder).TargetDevice = value;
    }

    public void OnStartPage(object piUnk) => m_Builder.OnStartPage(piUnk);

    public void OnEndPage() => m_Builder.OnEndPage();

    public void Build(IProject pInfo) => m_Builder.Build(pInfo);

    public void BuildFromProject(string ProjFile) => m_Builder.BuildFromProject(ProjFile);

    public void BuildFromHTMLFile(string htmlFile) => m_Builder.BuildFromHTMLFile(htmlFile);

    public void BuildFromHTMLFiles(ref object pFileList) => m_Builder.BuildFromHTMLFiles(ref pFileList);

    public void BuildFromHTML(ref object pVar) => m_Builder.BuildFromHTML(ref pVar);

    public void AbortBuild() => m_Builder.AbortBuild();

    public void HTCheck(IProject pInfo, short index) => m_Builder.HTCheck(pInfo, index);

    public void GenerateOEBFF(IProject pInfo, int needsValidation) => m_Builder.GenerateOEBFF(pInfo, needsValidation);

    public void BuildFromOEBFF(string oebFile, string destDir, string logDir, int Preview) => m_Builder.BuildFromOEBFF(oebFile, destDir, logDir, Preview);

    public void ValidateManifest(IProject pInfo) => m_Builder.ValidateManifest(pInfo);

    public void ExplodeOEBFF(string oebFile, string destfile, int overwrite) => m_Builder.ExplodeOEBFF(oebFile, destfile, overwrite);

    public void BuildFromTextFile(string textfile, string outfile, [Optional] object BookID) => m_Builder.BuildFromTextFile(textfile, outfile, BookID);

    public void BuildFromWordDoc(string wordfile, string outfile, [Optional] object BookID) => m_Builder.BuildFromWordDoc(wordfile, outfile, BookID);

    public void BuildFromPowerPoint(string pptFile, string outfile, [Optional] object BookID) => m_Builder.BuildFromPowerPoint(pptFile, outfile, BookID);

    public void BuildFromOCF(string ocfFile, string destDir, string logDir, int Preview) => m_Builder.BuildFromOCF(ocfFile, destDir, logDir, Preview);

    public void GenerateOCF(IProject pInfo, int needsValidation) => m_Builder.GenerateOCF(pInfo, needsValidation);

    public void ExplodeOCF(string ocfFile, string destfile, int overwrite) => m_Builder.ExplodeOCF(ocfFile, destfile, overwrite);

    public int IsOCF(string ocfFile) => m_Builder.IsOCF(ocfFile);

    public int IsOEBFF(string oebfFile) => m_Builder.IsOEBFF(oebfFile);

    public event _IBuilderEvents_OnBuildStartEventHandler OnBuildStart
    {
        add => m_Events.OnBuildStart += value;
        remove => m_Events.OnBuildStart -= value;
    }

    public event _IBuilderEvents_OnErrorEventHandler OnError
    {
        add => m_Events.OnError += value;
        remove => m_Events.OnError -= value;
    }

    public event _IBuilderEvents_OnSourceStartEventHandler OnSourceStart
    {
        add => m_Events.OnSourceStart += value;
        remove => m_Events.OnSourceStart -= value;
    }

    public event _IBuilderEvents_OnParserFeedbackEventHandler OnParserFeedback
    {
        add => m_Events.OnParserFeedback += value;
        remove => m_Events.OnParserFeedback -= value;
    }

    public event _IBuilderEvents_OnLayoutFeedbackEventHandler OnLayoutFeedback
    {
        add => m_Events.OnLayoutFeedback += value;
        remove => m_Events.OnLayoutFeedback -= value;
    }

    public event _IBuilderEvents_OnSourceDoneEventHandler OnSourceDone
    {
        add => m_Events.OnSourceDone += value;
        remove => m_Events.OnSourceDone -= value;
    }
}
