''' <summary>
''' The program's jobs through MainForm's own handlers, with the engine served by the stand-in. Each
''' test has a fresh folder, and its name has capitals, which the form must keep.
''' </summary>
<Collection("MainForm")>
Public Class MainFormTests
    Implements IDisposable

    Private Shared ReadOnly Settings As Global.any2IMP.My.MySettings = Global.any2IMP.My.MySettings.Default
    ''' <summary>
    ''' Each test gets its own folder under the temp path, and "Any2IMP" keeps capitals in every
    ''' path the form handles; the GUID in "N" format is 32 hex digits without hyphens.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "Any2IMP-" & Guid.NewGuid().ToString("N"))
    Private Form As Global.any2IMP.MainForm

    ''' <summary>
    ''' The shared constructor runs once for the class, before the first test instance is built.
    ''' </summary>
    Shared Sub New()
        NordaNexEngine.Engine.Serve()
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with an empty folder that
    ''' already exists.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Folder)
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test; the form is disposed first, then the folder is deleted
    ''' recursively with everything the conversion wrote.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Tests set Settings before calling Start, because showing the form reads the saved target and
    ''' category, as the first test checks.
    ''' </summary>
    Private Sub Start()
        Form = New Global.any2IMP.MainForm()
        Form.Show()
    End Sub

    ''' <summary>
    ''' What File > Open does once its dialog returns the file, then Convert.
    ''' </summary>
    Private Sub OpenAndConvert(fileName As String)
        Dim fullPath As String = Path.Combine(Folder, fileName)
        ' SplitPath is private and is called by reflection; elements 1 to 4 of its result fill the
        ' directory, the full name, the name without extension and the extension, and element 0 is
        ' not used here.
        Dim parts() As String = CType(GetType(Global.any2IMP.MainForm).GetMethod("SplitPath", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, {fullPath}), String())
        SetField("SourceFileFullPathName", fullPath)
        SetField("SourceDirName", parts(1))
        SetField("SourceFileFullName", parts(2))
        SetField("SourceFileNameNoExt", parts(3))
        SetField("SourceFileExt", parts(4))
        Form.ConvertButton.Enabled = True

        ' These values are what AssertConverted expects to find in the saved project and in
        ' LastCategory.
        Form.AuthorTextBox.Text = "Ada Writer"
        Form.TitleTextBox.Text = "A Title"
        Form.Category_ComboBox.Text = "Poetry"
        ' A message box would wait for a click: close it and fail instead.
        Dim messageBoxes As Integer = 0
        ' Tick handlers run on the UI thread while a modal box pumps messages inside PerformClick,
        ' so every 200 ms each open form other than the main one is counted and closed, and the
        ' click can return.
        Using watchdog As New Timer With {.Interval = 200}
            AddHandler watchdog.Tick, Sub()
                                          ' ToList copies the forms first, because closing one
                                          ' changes Application.OpenForms during the loop.
                                          For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form).ToList()
                                              messageBoxes += 1
                                              box.Close()
                                          Next
                                      End Sub
            watchdog.Start()
            Form.ConvertButton.PerformClick()
        End Using
        ' A closed box means the conversion showed a message, so the test fails even though the
        ' click returned.
        Assert.Equal(0, messageBoxes)
    End Sub

    Private Sub SetField(name As String, value As Object)
        ' GetField returns Nothing for a name the form lacks, so SetValue then throws instead of
        ' skipping the field.
        GetType(Global.any2IMP.MainForm).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Form, value)
    End Sub

    ''' <summary>
    ''' Checks what every build ends with, and returns the saved project's source files.
    ''' </summary>
    Private Function AssertConverted(name As String, target As Integer) As String()
        Assert.Equal("Conversion completed", Form.MessagesLabel.Text)
        Assert.Equal("Poetry", Settings.LastCategory)
        Assert.True(Form.ProgressBar1.Value > 0)
        ' MONO_IOMAP=all opens a file whose folder differs only in case, but File.Exists doesn't.
        Dim project As String = Path.Combine(Folder, name & "_" & Str(target) & ".opf")
        ' Str puts a space before a non-negative number, so target 1 gives "story_ 1.opf", while
        ' the BuildTarget meta is compared with CStr, which adds no space.
        Assert.True(File.Exists(project))
        Dim package As XElement = XDocument.Load(project).Root
        ' Matching on local name ignores the dc namespace; First throws if the element is absent.
        Dim Value = Function(localName As String) package.Descendants().First(Function(e) e.Name.LocalName = localName).Value
        Assert.Equal("A Title", Value("Title"))
        Assert.Equal("Ada Writer", Value("Creator"))
        Assert.Equal("Poetry", Value("Subject"))
        ' Single requires exactly one meta of each name.
        Dim Meta = Function(metaName As String) package.Descendants("meta").Single(Function(m) m.@name = metaName).@content
        Assert.Equal(name, Meta("BookFileName"))
        Assert.Equal(CStr(target), Meta("BuildTarget"))
        ' The hrefs are returned as the project stores them; the HTML and project tests expect
        ' full paths into the folder.
        Return package.Descendants("item").Select(Function(i) i.@href).ToArray()
    End Function

    <Fact>
    Public Sub StartChecksTheSavedTargetAndListsTheCategories()
        Settings.LastBuildTarget = 2
        Settings.LastCategory = "History"

        Start()

        ' A saved target of 2 selects the EBW1150 button.
        Assert.True(Form.EBW1150RadioButton.Checked)
        Assert.Equal(Settings.Categories.Cast(Of String)(), Form.Category_ComboBox.Items.Cast(Of String)())
        Assert.Equal("History", Form.Category_ComboBox.Text)
        ' Convert stays disabled until a source is chosen.
        Assert.False(Form.ConvertButton.Enabled)
    End Sub

    <Fact>
    Public Sub TargetRadioSavesItsTarget()
        Settings.LastBuildTarget = 0
        Start()

        Form.REB1100RadioButton.Checked = True

        ' Checking the button runs its handler, which stores 3 for REB1100.
        Assert.Equal(3, Settings.LastBuildTarget)
    End Sub

    <Fact>
    Public Sub ConvertTextCopiesTheCaptureBesideTheSource()
        ' A blank line separates paragraphs, so "The end." becomes its own paragraph in the
        ' capture.
        File.WriteAllText(Path.Combine(Folder, "story.txt"), "Once upon a time." & vbLf & vbLf & "The end.")
        Settings.LastBuildTarget = 1
        Start()

        OpenAndConvert("story.txt")

        AssertConverted("story", 1)
        Assert.Contains("<p>The end.</p>", File.ReadAllText(Path.Combine(Folder, "story.htm")))
    End Sub

    <Fact>
    Public Sub ConvertWordCopiesTheCaptureAndItsImages()
        File.WriteAllText(Path.Combine(Folder, "Letter.RTF"), "{\rtf1 Dear reader.}")
        Settings.LastBuildTarget = 0
        Start()

        OpenAndConvert("Letter.RTF")

        AssertConverted("Letter", 0)
        Assert.True(File.Exists(Path.Combine(Folder, "Letter.htm")))
        Assert.True(Directory.Exists(Path.Combine(Folder, "images")))
    End Sub

    <Fact>
    Public Sub ConvertPowerPointCopiesTheCaptureAndASlideABlock()
        File.WriteAllText(Path.Combine(Folder, "talk.pps"), "Welcome" & vbLf & vbLf & "Agenda" & vbLf & vbLf & "Thanks")
        Settings.LastBuildTarget = 3
        Start()

        OpenAndConvert("talk.pps")

        AssertConverted("talk", 3)
        Assert.True(File.Exists(Path.Combine(Folder, "talk.htm")))
        ' Three blocks separated by blank lines give three slide images; sorting makes the check
        ' independent of GetFiles order.
        Assert.Equal({"Slide1.jpg", "Slide2.jpg", "Slide3.jpg"}, Directory.GetFiles(Folder, "*.jpg").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
    End Sub

    <Fact>
    Public Sub ConvertHtmlBuildsFromTheFileItselfAndCopiesNothing()
        File.WriteAllText(Path.Combine(Folder, "page.html"), "<html><body><p>Hello</p></body></html>")
        Settings.LastBuildTarget = 2
        Start()

        OpenAndConvert("page.html")

        Assert.Equal({Path.Combine(Folder, "page.html")}, AssertConverted("page", 2))
        ' Only page.html and "page_ 2.opf" remain.
        Assert.Equal(2, Directory.GetFiles(Folder).Length)
    End Sub

    <Fact>
    Public Sub ConvertProjectLoadsItsSourcesAndSavesTheFormsValues()
        File.WriteAllText(Path.Combine(Folder, "chapter.htm"), "<p>Chapter one.</p>")
        File.WriteAllText(Path.Combine(Folder, "novel.opf"),
            "<package><metadata><dc-metadata xmlns:dc=""http://purl.org/dc/elements/1.0/"">" &
            "<dc:Title>Old</dc:Title><dc:Creator>Someone</dc:Creator></dc-metadata></metadata>" &
            "<manifest><item id=""c1"" href=""chapter.htm"" media-type=""text/x-oeb1-document""/></manifest>" &
            "<spine><itemref idref=""c1""/></spine></package>")
        Settings.LastBuildTarget = 0
        Start()

        OpenAndConvert("novel.opf")

        Assert.Equal({Path.Combine(Folder, "chapter.htm")}, AssertConverted("novel", 0))
        ' chapter.htm, novel.opf and the new "novel_ 0.opf"; the title asserted is "A Title", not
        ' "Old".
        Assert.Equal(3, Directory.GetFiles(Folder).Length)
    End Sub

    <Theory>
    <InlineData("notes.md")>
    <InlineData("NOTES")>
    Public Sub ConvertOtherExtensionRunsNoBuild(fileName As String)
        File.WriteAllText(Path.Combine(Folder, fileName), "# Notes")
        Start()

        OpenAndConvert(fileName)

        Assert.Equal("Conversion completed", Form.MessagesLabel.Text)
        ' Only the source file remains, so no project or capture is written for these names.
        Assert.Equal({Path.Combine(Folder, fileName)}, Directory.GetFiles(Folder))
    End Sub
End Class

''' <summary>
''' The tests share Settings and Application.OpenForms, so this collection never runs in parallel
''' with others.
''' </summary>
<CollectionDefinition("MainForm", DisableParallelization:=True)>
Public Class MainFormCollection
End Class
