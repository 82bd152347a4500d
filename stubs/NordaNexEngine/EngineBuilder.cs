// A stand-in for the native NordaNex engine's builder: it captures the source as an HTML page, fills
// a project, and raises the build events on every advised sink while it reads each source. It
// parses no Word or PowerPoint format and writes no book file: that format is the engine's own.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Net;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Text;
using System.Text.RegularExpressions;
using NordaNex;

namespace NordaNexEngine
{
    public class EngineBuilder : IBuilder4, IBuilder2, IConnectionPointContainer, IConnectionPoint
    {
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        private readonly Dictionary<int, _IBuilderEvents> sinks = new Dictionary<int, _IBuilderEvents>();
        private int lastCookie;

        public int TargetDevice { get; set; }

        public void BuildFromTextFile(string textfile, string outfile, object BookID) => Build(Capture(textfile, outfile, CaptureKind.Text), outfile);

        public void BuildFromWordDoc(string wordfile, string outfile, object BookID) => Build(Capture(wordfile, outfile, CaptureKind.Word), outfile);

        public void BuildFromPowerPoint(string pptFile, string outfile, object BookID) => Build(Capture(pptFile, outfile, CaptureKind.Slides), outfile);

        public void BuildFromHTMLFile(string htmlFile) => Build(htmlFile, Path.GetFileNameWithoutExtension(htmlFile));

        public void BuildFromProject(string ProjFile)
        {
            var project = new EngineProject();
            project.Load(ProjFile);
            Run(project);
        }

        private void Build(string source, string bookFileName)
        {
            var project = new EngineProject { BookFileName = bookFileName };
            project.AddSourceFile(source);
            Run(project);
        }

        private void Run(EngineProject project)
        {
            project.BuildTarget = TargetDevice;
            Raise(sink => sink.OnBuildStart(project));
            int count = project.NumSourceFiles;
            for (short index = 0; index < count; index++)
            {
                string file = project[index];
                int number = index + 1;
                Raise(sink => sink.OnSourceStart(file, number, count));
                using (FileStream stream = File.OpenRead(file))
                {
                    var buffer = new byte[1024];
                    int total = (int)stream.Length, read = 0, chunk;
                    while ((chunk = stream.Read(buffer, 0, buffer.Length)) > 0)
                    {
                        read += chunk;
                        Raise(sink => sink.OnParserFeedback(read, total));
                    }
                }
                Raise(sink => sink.OnLayoutFeedback("Laying out " + Path.GetFileName(file)));
                Raise(sink => sink.OnSourceDone(file, number, count));
            }
        }

        private void Raise(Action<_IBuilderEvents> raise)
        {
            foreach (_IBuilderEvents sink in sinks.Values.ToList())
            {
                raise(sink);
            }
        }

        private enum CaptureKind { Text, Word, Slides }

        /// <summary>
        /// Writes outfile.htm in a new folder of the stand-in's own, one paragraph per block of
        /// lines; a Word capture gets an images folder, a slide capture one blank SlideN.jpg a block.
        /// </summary>
        private static string Capture(string source, string outfile, CaptureKind kind)
        {
            string folder = Path.Combine(Path.GetTempPath(), "nordanex-capture", Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(folder);
            if (kind == CaptureKind.Word)
            {
                Directory.CreateDirectory(Path.Combine(folder, "images"));
            }

            string[] blocks = Regex.Split(File.ReadAllText(source).Replace("\r\n", "\n"), @"\n[ \t]*\n")
                .Select(block => block.Trim())
                .Where(block => block != "")
                .ToArray();
            var page = new StringBuilder("<html><head><title>" + WebUtility.HtmlEncode(outfile) + "</title></head><body>\n");
            for (int index = 0; index < blocks.Length; index++)
            {
                if (kind == CaptureKind.Slides)
                {
                    string slide = "Slide" + (index + 1) + ".jpg";
                    using (var image = new Bitmap(640, 480))
                    {
                        using (Graphics graphics = Graphics.FromImage(image))
                        {
                            graphics.Clear(Color.White);
                        }
                        image.Save(Path.Combine(folder, slide), ImageFormat.Jpeg);
                    }
                    page.Append("<p><img src=\"" + slide + "\" alt=\"\"/></p>\n");
                }
                page.Append("<p>" + WebUtility.HtmlEncode(blocks[index]) + "</p>\n");
            }
            page.Append("</body></html>\n");

            string capture = Path.Combine(folder, outfile + ".htm");
            File.WriteAllText(capture, page.ToString());
            return capture;
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(_IBuilderEvents).GUID)
            {
                throw new COMException("The builder has no connection point for " + riid, CONNECT_E_NOCONNECTION);
            }
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            // A sink without _IBuilderEvents fails this cast with InvalidCastException, whereas a
            // COM connection point answers such a sink with CONNECT_E_CANNOTCONNECT.
            sinks.Add(pdwCookie, (_IBuilderEvents)pUnkSink);
        }

        /// <summary>
        /// An unknown or already removed cookie is silently ignored here; the COM connection-point
        /// contract has Unadvise fail with CONNECT_E_NOCONNECTION for it.
        /// </summary>
        public void Unadvise(int dwCookie) => sinks.Remove(dwCookie);

        /// <summary>
        /// Throws here, where a COM connection point container gives an enumerator over its
        /// connection points.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
        /// <summary>
        /// Throws here, where a COM connection point returns the IID of its outgoing interface.
        /// </summary>
        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();
        /// <summary>
        /// Throws here, where a COM connection point returns the container it belongs to.
        /// </summary>
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();

        public void OnStartPage(object piUnk) => throw new NotSupportedException();
        public void OnEndPage() => throw new NotSupportedException();
        public int FeedbackThreshold { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public int Preview { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public string OutputFilename => throw new NotSupportedException();
        public string EncryptionKey { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public void Build(IProject pInfo) => throw new NotSupportedException();
        public void BuildFromHTMLFiles(ref object pFileList) => throw new NotSupportedException();
        public void BuildFromHTML(ref object pVar) => throw new NotSupportedException();
        public void AbortBuild() => throw new NotSupportedException();
        public void HTCheck(IProject pInfo, short index) => throw new NotSupportedException();
        public void GenerateOEBFF(IProject pInfo, int needsValidation) => throw new NotSupportedException();
        public void BuildFromOEBFF(string oebFile, string destDir, string logDir, int Preview) => throw new NotSupportedException();
        public void ValidateManifest(IProject pInfo) => throw new NotSupportedException();
        public void ExplodeOEBFF(string oebFile, string destfile, int overwrite) => throw new NotSupportedException();
        public void BuildFromOCF(string ocfFile, string destDir, string logDir, int Preview) => throw new NotSupportedException();
        public void GenerateOCF(IProject pInfo, int needsValidation) => throw new NotSupportedException();
        public void ExplodeOCF(string ocfFile, string destfile, int overwrite) => throw new NotSupportedException();
        public int IsOCF(string ocfFile) => throw new NotSupportedException();
        public int IsOEBFF(string oebfFile) => throw new NotSupportedException();
    }
}
