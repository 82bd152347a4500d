' A form that converts one chosen source file (.doc, .rtf, .txt, .htm/.html, .pps/.ppt or .opf)
' through a builder object. The Open menu splits the chosen path into form fields, and the Convert
' button picks a build call from the lowercased extension. While that build runs, the builder
' raises events: OnBuildStart fills in the project settings, copies the builder's files back next
' to the source and saves an .opf project, and the feedback events update the label and progress
' bar. The chosen device target, last category and last folder are kept in My.Settings between
' runs.
Imports System.IO

Public Class MainForm

    Dim EBProj As New NordaNex.Project
    Private WithEvents EBBuild As New NordaNex.Builder

    ''' <summary>
    ''' Shared result buffer of SplitPath, holding elements 0 to 4; every SplitPath call overwrites
    ''' it, so callers copy out the parts they need at once.
    ''' </summary>
    Dim SplitPathArray(4) As String
    Dim SourceFileFullPathName As String
    Dim SourceDirName As String
    Dim SourceFileFullName As String
    Dim SourceFileNameNoExt As String
    Dim SourceFileExt As String

    Dim BuildTarget As Integer 'ETI,REB1200,EBW1150,REB1100

    Dim ImpFile As String

    Dim Categories As ComboBox.ObjectCollection

    ''' <summary>
    ''' Settings are saved before the build so the chosen category survives even if the build
    ''' throws; the button stays disabled until the Select ends.
    ''' </summary>
    Private Sub ConvertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertButton.Click
        My.Settings.LastCategory = Category_ComboBox.Text
        My.Settings.Save()
        ConvertButton.Enabled = False
        ProgressBar1.Visible = True

        ' The radio handlers keep LastBuildTarget equal to BuildTarget, so this reads the current
        ' choice.
        EBBuild.TargetDevice = My.Settings.LastBuildTarget

        'main select
        Select Case SourceFileExt
            Case "doc", "rtf"
                MessagesLabel.Text = "Converting .doc/.rtf ... Please wait"
                ' Repaints the label now, before the build call runs on this thread.
                Me.Update()
                EBBuild.BuildFromWordDoc(SourceFileFullPathName, SourceFileNameNoExt) 'convert .doc/.rtf
            Case "htm", "html"
                MessagesLabel.Text = "Converting .html ... Please wait"
                Me.Update()
                EBBuild.BuildFromHTMLFile(SourceFileFullPathName) ' convert .html file
            Case "txt"
                MessagesLabel.Text = "Converting .txt ... Please wait"
                Me.Update()
                EBBuild.BuildFromTextFile(SourceFileFullPathName, SourceFileNameNoExt) 'convert .txt file
            Case "pps", "ppt"
                MessagesLabel.Text = "Converting .pps/.ppt ... Please wait"
                Me.Update()
                EBBuild.BuildFromPowerPoint(SourceFileFullPathName, SourceFileNameNoExt) 'convert .pps-.ppt file
            Case "opf"
                MessagesLabel.Text = "Converting .opf ... Please wait"
                Me.Update()
                EBBuild.BuildFromProject(SourceFileFullPathName) 'convert .opf file
        End Select

        MessagesLabel.Text = "Conversion completed"
        ConvertButton.Enabled = True
        ProgressBar1.Visible = False

    End Sub

    ''' <summary>
    ''' Runs when the builder raises OnBuildStart. It reads SourceDirName, SourceFileNameNoExt and
    ''' SourceFileExt, so a file must already have been opened.
    ''' </summary>
    Private Sub EBBuild_OnBuildStart(ByVal pInfo As NordaNex.IProject) Handles EBBuild.OnBuildStart

        'Project parameters
        pInfo.AuthorFirstName = AuthorTextBox.Text
        pInfo.AuthorLastName = ""
        pInfo.AuthorMiddleName = ""
        pInfo.BookFileName = SourceFileNameNoExt
        pInfo.BookID = ""
        pInfo.BookTitle = TitleTextBox.Text
        pInfo.CSS = 2
        pInfo.Category = Category_ComboBox.Text
        pInfo.Compress = 1
        pInfo.ContentFeedID = ""
        pInfo.CurrentIssue = ""
        pInfo.DeleteFallbacks = 0
        pInfo.Encrypt = 0
        pInfo.ErrorDirectory = ""
        pInfo.ErrorFeedback = 0
        pInfo.HasChanged = 0
        pInfo.Implode = 1
        pInfo.IsPeriodical = 0
        pInfo.OrphanLines = 0
        pInfo.OutputDirectory = "."
        pInfo.ProjectFile = ""
        pInfo.SubCategory = ""
        pInfo.UnderlineLinks = 1
        pInfo.WidowLines = 0
        pInfo.Zoom = 2

        'Split path
        ' Uses the last source file the builder lists.
        Dim SourceFile As String = pInfo.SourceFile(pInfo.NumSourceFiles - 1)
        ' This overwrites SplitPathArray, so the Captured* locals are copied out right away; the
        ' form's Source* fields were copied when the file was opened.
        SplitPath(SourceFile)
        Dim CapturedDirName As String = SplitPathArray(1)
        Dim CapturedFileFullName As String = SplitPathArray(2)
        Dim CapturedFileNameNoExt As String = SplitPathArray(3)
        Dim CapturedFileExt As String = SplitPathArray(4)

        'Copy non-captured files
        If SourceFileExt <> "htm" And SourceFileExt <> "html" And SourceFileExt <> "opf" Then
            Try
                ' Overwrites what an earlier conversion copied.
                My.Computer.FileSystem.CopyFile(SourceFile, SourceDirName & CapturedFileFullName, True)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        If SourceFileExt = "doc" Or SourceFileExt = "rtf" Then
            Try
                ' CapturedDirName keeps its trailing separator from SplitPath, so appending
                ' "images" gives a subfolder of the builder's folder.
                My.Computer.FileSystem.CopyDirectory(CapturedDirName & "images", SourceDirName & "images", True)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        If SourceFileExt = "ppt" Or SourceFileExt = "pps" Then
            Try
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(CapturedDirName, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "Slide*.jpg")
                    ' Reuses the shared buffer only to take each slide's file name (element 2),
                    ' after the Captured* values were already saved.
                    SplitPath(foundFile)
                    My.Computer.FileSystem.CopyFile(foundFile, SourceDirName & SplitPathArray(2), True)
                Next foundFile
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

        'Save .opf project file
        Try
            ' Str adds a leading space to a non-negative number, so for "c:\books\novel.doc" with
            ' BuildTarget 2 the project is saved as "c:\books\novel_ 2.opf".
            pInfo.Save(SourceDirName & SourceFileNameNoExt & "_" & Str(BuildTarget) & ".opf")
            MessagesLabel.Text = "Project file saved"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Me.Update()
    End Sub

    ''' <summary>
    ''' Splits a path into full path, folder with trailing separator, file name, name without
    ''' extension and extension, and stores them in SplitPathArray. For a path with no separator,
    ''' InStrRev gives 0, so the folder is "" and the file name is the whole string.
    ''' </summary>
    Private Function SplitPath(ByVal OpenedFile As String) As Array

        Dim SplitFilePathNoCase As String
        ' Only the full path (element 0) and the extension (element 4) are lowercased, so
        ' ConvertButton_Click matches "DOC" as "doc"; the folder and file names keep their case.
        SplitFilePathNoCase = LCase(OpenedFile)
        SplitPathArray(0) = SplitFilePathNoCase 'full path

        Dim SplitFilePos As Integer
        SplitFilePos = InStrRev(SplitFilePathNoCase, IO.Path.DirectorySeparatorChar)
        SplitPathArray(1) = Mid(OpenedFile, 1, SplitFilePos) 'path dir
        SplitPathArray(2) = Mid(OpenedFile, SplitFilePos + 1, Len(OpenedFile)) 'filename

        SplitFilePos = InStrRev(SplitPathArray(2), ".")
        ' InStrRev finds the last dot, so "c:\books\my.novel.doc" gives dir "c:\books\", name
        ' "my.novel.doc", no-ext "my.novel" and ext "doc"; a name with no dot has ext "".
        If SplitFilePos = 0 Then SplitFilePos = Len(SplitPathArray(2)) + 1
        SplitPathArray(3) = Mid(SplitPathArray(2), 1, SplitFilePos - 1) 'no ext filename
        SplitPathArray(4) = LCase(Mid(SplitPathArray(2), SplitFilePos + 1, Len(SplitPathArray(2)))) 'ext

        ' Returns the shared array itself; the callers ignore it and read SplitPathArray directly.
        SplitPath = SplitPathArray

    End Function

    Private Sub ETIRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ETIRadioButton.CheckedChanged

        ' CheckedChanged fires for the button being unchecked as well as the one being checked, so
        ' this guard lets only the newly checked button store its target.
        If ETIRadioButton.Checked = True Then
            BuildTarget = 0
            My.Settings.LastBuildTarget = BuildTarget
            My.Settings.Save()
        End If

    End Sub

    Private Sub REB1200RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REB1200RadioButton.CheckedChanged

        If REB1200RadioButton.Checked = True Then
            BuildTarget = 1
            My.Settings.LastBuildTarget = BuildTarget
            My.Settings.Save()
        End If

    End Sub

    Private Sub EBW1150RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBW1150RadioButton.CheckedChanged

        If EBW1150RadioButton.Checked = True Then
            BuildTarget = 2
            My.Settings.LastBuildTarget = BuildTarget
            My.Settings.Save()
        End If

    End Sub

    Private Sub REB1100RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REB1100RadioButton.CheckedChanged

        If REB1100RadioButton.Checked = True Then
            BuildTarget = 3
            My.Settings.LastBuildTarget = BuildTarget
            My.Settings.Save()
        End If

    End Sub

    Private Sub EBBuild_OnLayoutFeedback(ByVal msg As String) Handles EBBuild.OnLayoutFeedback
        MessagesLabel.Text = msg
        Me.Update()
    End Sub

    Private Sub EBBuild_OnParserFeedback(ByVal cur_byte As Integer, ByVal tot_bytes As Integer) Handles EBBuild.OnParserFeedback
        ' Each callback moves the bar a fixed 1024 units and does not use cur_byte; PerformStep
        ' stops at Maximum, which is reset to the total on every call.
        ProgressBar1.Maximum = tot_bytes
        ProgressBar1.Step = 1024
        ProgressBar1.PerformStep()
        Me.Update()
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Setting Checked raises the matching CheckedChanged handler, which sets BuildTarget and
        ' saves it again. For a stored value outside 0 to 3, no button is checked and BuildTarget
        ' keeps its default of 0.
        Select Case My.Settings.LastBuildTarget
            Case 0
                Me.ETIRadioButton.Checked = True
            Case 1
                Me.REB1200RadioButton.Checked = True
            Case 2
                Me.EBW1150RadioButton.Checked = True
            Case 3
                Me.REB1100RadioButton.Checked = True
        End Select

        ' Convert stays disabled until a file is opened, because the Source* fields it depends on
        ' are empty until then.
        ConvertButton.Enabled = False
        ProgressBar1.Visible = False

        ' The array is sized to the setting's count: a count of 3 gives upper bound 2, and a count
        ' of 0 gives an empty array, which adds no items.
        Dim CategoriesList(My.Settings.Categories.Count - 1) As String
        My.Settings.Categories.CopyTo(CategoriesList, 0)
        Category_ComboBox.Items.AddRange(CategoriesList)
        Category_ComboBox.Text = My.Settings.LastCategory


    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' An empty stored folder, as on a first run, falls back to the user's Documents folder.
        If My.Settings.LastDirectory = "" Then
            OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            OpenFileDialog1.InitialDirectory = My.Settings.LastDirectory
        End If

        'Configure OpenFileDialog
        OpenFileDialog1.Filter = "MS Word .doc files|*.doc|MS Word .rtf files|*.rtf|MS PPT .ppt files|*.pp*|HTML .htm files|*.htm*|TEXT .txt files|*.txt|OPF .opf files|*.opf|All Files|*.*"

        'call OpenFileDalog
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            'Split Path
            SourceFileFullPathName = OpenFileDialog1.FileName
            ' The parts are copied out of the shared buffer at once, because OnBuildStart calls
            ' SplitPath again during a conversion.
            SplitPath(SourceFileFullPathName)
            SourceDirName = SplitPathArray(1)
            SourceFileFullName = SplitPathArray(2)
            SourceFileNameNoExt = SplitPathArray(3)
            SourceFileExt = SplitPathArray(4)
            ToolTip1.SetToolTip(MessagesLabel, SourceFileFullPathName)

            'save last open directory
            My.Settings.LastDirectory = SourceDirName
            My.Settings.Save()

            MessagesLabel.Text = SourceFileFullPathName
            ConvertButton.Enabled = True
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

End Class
