// A stand-in for the native NordaNex engine's project: it keeps the values and source files that
// the program and the builder set, and saves and loads them as an OEB package (.opf).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Xml.Linq;
using NordaNex;

namespace NordaNexEngine
{
    public class EngineProject : IProject
    {
        private static readonly XNamespace Dc = "http://purl.org/dc/elements/1.0/";
        private static readonly XNamespace OebPackage = "http://openebook.org/namespaces/oeb-package/1.0/";

        /// <summary>
        /// The values kept as Dublin Core metadata; every other value is saved as a named meta.
        /// </summary>
        private static readonly string[] DublinCore = { "BookTitle", "Category", "BookID", "AuthorFirstName", "AuthorMiddleName", "AuthorLastName" };

        private readonly Dictionary<string, string> values = new Dictionary<string, string>();
        private readonly List<string> sources = new List<string>();

        private string Text([CallerMemberName] string name = null) => values.TryGetValue(name, out string value) ? value : "";

        private int Number([CallerMemberName] string name = null) => int.TryParse(Text(name), NumberStyles.Integer, CultureInfo.InvariantCulture, out int value) ? value : 0;

        private void Set(object value, [CallerMemberName] string name = null) => values[name] = Convert.ToString(value, CultureInfo.InvariantCulture);

        public string ProjectFile { get => Text(); set => Set(value); }
        public string BookFileName { get => Text(); set => Set(value); }
        public string OutputDirectory { get => Text(); set => Set(value); }
        public string ErrorDirectory { get => Text(); set => Set(value); }
        public string BookID { get => Text(); set => Set(value); }
        public string BookTitle { get => Text(); set => Set(value); }
        public string Category { get => Text(); set => Set(value); }
        public string SubCategory { get => Text(); set => Set(value); }
        public string AuthorFirstName { get => Text(); set => Set(value); }
        public string AuthorMiddleName { get => Text(); set => Set(value); }
        public string AuthorLastName { get => Text(); set => Set(value); }
        public int Encrypt { get => Number(); set => Set(value); }
        public int Compress { get => Number(); set => Set(value); }
        public int Implode { get => Number(); set => Set(value); }
        public int UnderlineLinks { get => Number(); set => Set(value); }
        public short Zoom { get => (short)Number(); set => Set(value); }
        public short CSS { get => (short)Number(); set => Set(value); }
        public short WidowLines { get => (short)Number(); set => Set(value); }
        public short OrphanLines { get => (short)Number(); set => Set(value); }
        public int HasChanged { get => Number(); set => Set(value); }
        public int ErrorFeedback { get => Number(); set => Set(value); }
        public int BuildTarget { get => Number(); set => Set(value); }
        public string ContentFeedID { get => Text(); set => Set(value); }
        public string CurrentIssue { get => Text(); set => Set(value); }
        public int DeleteFallbacks { get => Number(); set => Set(value); }
        public int IsPeriodical { get => Number(); set => Set(value); }

        public int NumSourceFiles => sources.Count;

        public string this[short nIndex]
        {
            get => sources[nIndex];
            set => sources[nIndex] = value;
        }

        public void AddSourceFile(string newVal) => sources.Add(newVal);

        /// <summary>
        /// Writes an OEB package: title, author, category and identifier as Dublin Core, the other
        /// values as named metas, and the source files as manifest and spine.
        /// </summary>
        public void Save(string ProjFile)
        {
            string author = string.Join(" ", new[] { AuthorFirstName, AuthorMiddleName, AuthorLastName }.Where(name => name != ""));
            var package = new XElement("package", new XAttribute("unique-identifier", "BookID"),
                new XElement("metadata",
                    new XElement("dc-metadata",
                        new XAttribute(XNamespace.Xmlns + "dc", Dc),
                        new XAttribute(XNamespace.Xmlns + "oebpackage", OebPackage),
                        new XElement(Dc + "Title", BookTitle),
                        new XElement(Dc + "Creator", new XAttribute("role", "aut"), author),
                        new XElement(Dc + "Subject", Category),
                        new XElement(Dc + "Identifier", new XAttribute("id", "BookID"), BookID)),
                    new XElement("x-metadata",
                        from value in values
                        where !DublinCore.Contains(value.Key)
                        select new XElement("meta", new XAttribute("name", value.Key), new XAttribute("content", value.Value)))),
                new XElement("manifest",
                    sources.Select((source, index) => new XElement("item",
                        new XAttribute("id", "item" + (index + 1)),
                        new XAttribute("href", source),
                        new XAttribute("media-type", "text/x-oeb1-document")))),
                new XElement("spine",
                    sources.Select((source, index) => new XElement("itemref", new XAttribute("idref", "item" + (index + 1))))));
            new XDocument(new XDeclaration("1.0", "utf-8", null), package).Save(ProjFile);
        }

        /// <summary>
        /// Reads an OEB or OPF package, as Save writes it or by hand: the whole creator becomes the
        /// author's first name, and each spine item's href is taken relative to the package's folder.
        /// </summary>
        public void Load(string ProjFile)
        {
            XElement package = XDocument.Load(ProjFile).Root;
            IEnumerable<XElement> Named(string name) =>
                package.Descendants().Where(element => string.Equals(element.Name.LocalName, name, StringComparison.OrdinalIgnoreCase));
            string DublinCoreValue(string name) => Named(name).Select(element => element.Value).FirstOrDefault() ?? "";

            values.Clear();
            sources.Clear();
            foreach (XElement meta in Named("meta"))
            {
                values[(string)meta.Attribute("name")] = (string)meta.Attribute("content");
            }
            BookTitle = DublinCoreValue("Title");
            AuthorFirstName = DublinCoreValue("Creator");
            Category = DublinCoreValue("Subject");
            BookID = DublinCoreValue("Identifier");

            var hrefs = Named("item").ToDictionary(item => (string)item.Attribute("id"), item => (string)item.Attribute("href"));
            string folder = Path.GetDirectoryName(Path.GetFullPath(ProjFile));
            foreach (XElement itemref in Named("itemref"))
            {
                sources.Add(Path.Combine(folder, hrefs[(string)itemref.Attribute("idref")]));
            }
        }

        public void OnStartPage(object piUnk) => throw new NotSupportedException();
        public void OnEndPage() => throw new NotSupportedException();
        public void ResetSourceFiles() => throw new NotSupportedException();
        public short get_HtmlStatus(short nIndex) => throw new NotSupportedException();
        public void set_HtmlStatus(short nIndex, short pVal) => throw new NotSupportedException();
        public void DeleteSourceFile(short nIndex) => throw new NotSupportedException();
        public short get_IncludeStatus(short nIndex) => throw new NotSupportedException();
        public void set_IncludeStatus(short nIndex, short pVal) => throw new NotSupportedException();
        public short get_DirtyStatus(short nIndex) => throw new NotSupportedException();
        public void set_DirtyStatus(short nIndex, short pVal) => throw new NotSupportedException();
        public void GetBookParams(out object pParams) => throw new NotSupportedException();
        public void ClearAll() => throw new NotSupportedException();
        public int SourceExists(short nIndex) => throw new NotSupportedException();
        public int TotalProcessBytes() => throw new NotSupportedException();
        public int get_SourceFileSize(short index) => throw new NotSupportedException();
        public void InsertSourceFile(short index, string filename) => throw new NotSupportedException();
        public void MoveSourceFile(short srcIndex, short dstIndex) => throw new NotSupportedException();
        public string ROMVersion() => throw new NotSupportedException();
        public short ProjectFormat => throw new NotSupportedException();
    }
}
