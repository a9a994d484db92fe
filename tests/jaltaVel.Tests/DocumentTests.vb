Imports System.IO

''' <summary>
''' Document jobs: session end, scan now, document/page/edit commands, archive, import, export, print,
''' mail, rename, TWAIN and hot folder, each through SendCmd and the dialogs the control opens.
''' </summary>
Public Class DocumentTests

    ''' <summary>The number of documents the engine stand-in holds.</summary>
    Private Shared Function Docs(ByVal h As Host) As Integer
        ' Walks three private fields by reflection: the control's 3D panel, its engine object,
        ' then that object's document collection. Counting through ICollection works for any
        ' collection type stored there, and a renamed field makes Host.Field throw
        ' MissingFieldException.
        Return CType(Host.Field(Host.Field(Host.Field(h.Sphere, "_m3DPanel"), "mSceyeSphere"), "mDocs"), ICollection).Count
    End Function

    Private Shared Function Label(ByVal h As Host, ByVal name As String) As String
        ' Reads the text of a toolbar item kept in a private field of the control. Tests compare
        ' it with strings such as "(Page 2/2)" or "Filename: (imported)".
        Return CType(Host.Field(h.Sphere, name), ToolStripItem).Text
    End Function

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth-first, each child before its own descendants, so Find
        ' can reach buttons nested inside panels and tab pages.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(All(k)))
    End Function

    Private Shared Function Find(ByVal c As Control, ByVal key As String) As Control
        ' Matches by Name or by visible Text, so a button can be found as "Button_Skip" or as
        ' "Cancel". First throws InvalidOperationException when nothing matches, which fails the
        ' test at that point.
        Return All(c).First(Function(k) k.Name = key OrElse k.Text = key)
    End Function

    Private Shared Function NewDir(ByVal name As String) As String
        ' Appending Now.Ticks gives every call a new folder, so files from an earlier run or an
        ' earlier export never count in the Directory.GetFiles checks.
        Dim d As String = Path.Combine(Environment.GetEnvironmentVariable("AppData"), name & Now.Ticks)
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Shared Sub Png(ByVal file As String)
        ' Writes a blank 40x60 bitmap as a real PNG, so import and hot-folder code receive a
        ' decodable image.
        Using b As New Bitmap(40, 60)
            b.Save(file, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>Answers, once, the first visible form that matches, from a timer (for modal dialogs).</summary>
    Private Shared Function Answer(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form)) As Timer
        ' A modal dialog blocks the Send that opened it, but a WinForms timer still ticks inside
        ' the dialog's message loop, so the tick can find the dialog and operate it. Polling
        ' happens every 200 ms.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Only visible forms are considered. If none matches yet, the tick
                               ' returns and polling goes on, with no time limit.
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                               If f Is Nothing Then Return
                               ' Stopping before act means a second tick cannot answer the same
                               ' form again. Callers also check Enabled = False as proof that the
                               ' form appeared and was answered.
                               t.Stop()
                               act(f)
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Skips the free-licence nag once its countdown has enabled Skip.</summary>
    Private Shared Function SkipNag() As Timer
        ' The match also requires Skip to be enabled, so ticks keep polling through the countdown
        ' and click only once the button can act.
        Return Answer(Function(f) TypeOf f Is jaltaVel.frmFreeLicenceAvailable AndAlso Find(f, "Button_Skip").Enabled,
                      Sub(f) CType(Find(f, "Button_Skip"), Button).PerformClick())
    End Function

    ''' <summary>Sends each command; gives "return:engine calls" per command (an exception by its type name).</summary>
    Private Shared Function Calls(ByVal h As Host, ByVal cmds As String) As String
        ' Splits on single spaces, so a command must not contain one. Each command yields one
        ' token, and the tokens keep the input order.
        Return String.Join(" ", cmds.Split(" "c).Select(
            Function(c)
                Dim r As String = Nothing
                ' Capture redirects Console.Out only while this one command runs, so every engine
                ' line is credited to the command that caused it.
                Dim o = Host.Capture(Sub()
                                    Try
                                        h.Send(c)
                                        r = CStr(h.Returned)
                                    Catch ex As Exception
                                        ' An exception becomes its type name in place of the
                                        ' return code, so one failing command shows up in the
                                        ' expected string without stopping the rest.
                                        r = ex.GetType().Name
                                    End Try
                                End Sub)
                ' Only lines starting "engine: " count. The 8-character prefix is cut off and the
                ' rest trimmed, which also drops a trailing CR. Example: return 0 with output
                ' "engine: AddCommand(Zoom2Fit)" gives "0:AddCommand(Zoom2Fit)", while return -1
                ' with no engine line gives "-1:".
                Return r & ":" & String.Join(",", o.Split(ControlChars.Lf).Where(Function(l) l.StartsWith("engine: ")).Select(Function(l) l.Substring(8).Trim()))
            End Function))
    End Function

    ''' <summary>Sends doc.import and picks the file in the file dialog (Nothing: cancels it).</summary>
    Private Shared Sub Import(ByVal h As Host, ByVal file As String)
        ' The answer is armed before Send because doc.import shows the file dialog modally. The
        ' "Open" title together with the DialogForm class picks out the open-file dialog.
        Answer(Function(f) f.Text = "Open" AndAlso f.GetType().Name = "DialogForm",
               Sub(f)
                   ' The path goes into the first ComboBox whose text is empty, which is the
                   ' file-name box of a freshly opened dialog.
                   If file IsNot Nothing Then f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = file
                   CType(Find(f, If(file Is Nothing, "Cancel", "Open")), Button).PerformClick()
               End Sub)
        h.Send("doc.import")
    End Sub

    ''' <summary>Opens the save wizard with doc.export, picks the folder and format, and clicks SAVE.</summary>
    Private Shared Sub Export(ByVal h As Host, ByVal dir As String, ByVal format As String)
        ' The wizard is not modal here, since the next lines operate on it after Send returns.
        ' Last picks the newest wizard if older ones are still open.
        h.Send("doc.export")
        Dim w = Application.OpenForms.OfType(Of jaltaVel.frmSaveWizard)().Last()
        Find(w, "TextBox_Folderpath").Text = dir
        CType(Find(w, format), RadioButton).Checked = True
        CType(Find(w, "Button_Go"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub DeinitDrainsHotFolderFinishesExportsAndRemovesPanels()
        Dim dir = NewDir("deinit")
        Using h As New Host()
            h.Send("doc.new")
            Export(h, dir, "RButton_Pdf")
            ' No file exists right after SAVE because the export runs in the background. This is
            ' what lets deinit be shown to finish it.
            Assert.Empty(Directory.GetFiles(dir)) ' still exporting
            ' The finish dialog is taken before deinit, while the control's fields are still set.
            Dim dlg = CType(Host.Field(h.Sphere, "_mFinishDlg"), Form)
            Dim log = Host.Capture(Sub() h.Send("basic.deinit"))
            Assert.Equal(0, h.Returned)
            Assert.Contains("engine: ToogleHotFolder(False)", log)
            Assert.Contains("engine: SetStringValue(HotFolderShutDown, 1)", log)
            ' Exactly one PDF after deinit shows that the pending export was completed rather than
            ' dropped.
            Assert.Single(Directory.GetFiles(dir, "*.pdf"))
            Assert.Contains("engine: Dispose()", log)
            Assert.Null(Host.Field(h.Sphere, "_m3DPanel"))
            Assert.DoesNotContain(All(h.Sphere), Function(k) TypeOf k Is jaltaVel.sceyeSphere_3D_Panel OrElse TypeOf k Is jaltaVel.sceyeSphere_Panel)
            Assert.False(dlg.Visible)
            ' The finish dialog shows only while shutdown still waits after 3 s.
            Dim shown = False
            ' The handler latches shown to True if the dialog becomes visible at any moment, so
            ' even a brief flash during the pump is caught.
            AddHandler dlg.VisibleChanged, Sub() shown = shown OrElse dlg.Visible
            ' Waits half a second beyond the 3 s delay.
            Host.Pump(3500)
            Assert.False(shown, "finish dialog shown 3 s after the session ended")
        End Using
    End Sub

    <Fact>
    Public Sub ScanNowAddsTheCameraFrameAsPage()
        Using h As New Host()
            ' One command produces exactly this engine call with these arguments.
            Assert.Contains("ImportSinglePageFromExternalSharedMemory(2480, 3508, 1)", Calls(h, "sceye.scan.now"))
            Assert.Equal(0, h.Returned)
            ' The page label updates asynchronously, so WaitFor pumps messages until it reads
            ' "(Page 1/1)".
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel3") = "(Page 1/1)"))
            h.Send("sceye.scan.now")
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel3") = "(Page 2/2)"))
            ' The second scan goes into the same document: two pages, one document.
            Assert.Equal(1, Docs(h))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentCommandsReachTheEngine()
        Using h As New Host()
            ' Ten commands give ten tokens. The eight known ones each answer 0 with one queued
            ' engine command (doc.split becomes Enter and doc.merge becomes Backspace). doc.pin.x
            ' and doc.x answer -1 with no engine call.
            Assert.Equal("0:AddCommand(Doc.New) 0:AddCommand(OpenDoc) 0:AddCommand(CloseDoc) 0:AddCommand(Enter) 0:AddCommand(Backspace) " &
                         "0:AddCommand(SelectMarkedDoc) 0:AddCommand(SelectAllDocs) 0:AddCommand(DeSelectAllDocs) -1: -1:",
                         Calls(h, "doc.new doc.open doc.close doc.split doc.merge doc.pin doc.pin.all doc.pin.none doc.pin.x doc.x"))
            Assert.Equal(1, Docs(h))
        End Using
    End Sub

    <Fact>
    Public Sub PageEditTrashAndClipboardCommandsReachTheEngine()
        Using h As New Host()
            ' Twenty known commands each answer 0 with one AddCommand; for example,
            ' page.move.start becomes HandleAltDown and edit.delete becomes DeleteSelectedTry. Of
            ' the last eight, edit.trash and edit.clipboard answer -3 and the other six answer -1,
            ' none reaching the engine.
            Assert.Equal("0:AddCommand(Zoom2Fit) 0:AddCommand(ZoomOut) 0:AddCommand(RotateLeft) 0:AddCommand(RotateRight) " &
                         "0:AddCommand(HandleAltDown) 0:AddCommand(HandleAltUp) 0:AddCommand(MoveLeft) 0:AddCommand(MoveRight) " &
                         "0:AddCommand(MoveUp) 0:AddCommand(MoveDown) 0:AddCommand(DeleteSelectedPage) " &
                         "0:AddCommand(CopySelectedPage) 0:AddCommand(CutSelectedPage) " &
                         "0:AddCommand(DeleteSelectedTry) 0:AddCommand(ClearTrash) 0:AddCommand(ClearClip) 0:AddCommand(OpenDustBin) " &
                         "0:AddCommand(CloseDustBin) 0:AddCommand(OpenPasteBin) 0:AddCommand(ClosePasteBin) " &
                         "-1: -1: -1: -3: -1: -3: -1: -1:",
                         Calls(h, "page.zoom2fit page.zoomout page.rotate.left page.rotate.right page.move.start page.move.end " &
                                  "page.move.left page.move.right page.move.up page.move.down page.delete edit.copy edit.cut " &
                                  "edit.delete edit.trash.clear edit.clipboard.clear trash.show trash.hide clipboard.show " &
                                  "clipboard.hide page.rotate page.rotate.x page.move.x edit.trash edit.trash.x edit.clipboard trash.x clipboard.x"))
        End Using
    End Sub

    <Fact>
    Public Sub ArchiveCleanupAndLoadDefault()
        Using h As New Host()
            ' basic.archive.cleanup calls ArchiveCleanUp directly instead of queueing a command,
            ' and basic.load.default queues InitLoading. basic.archive and basic.load answer -3,
            ' and the .x forms answer -1.
            Assert.Equal("0:ArchiveCleanUp() 0:AddCommand(InitLoading) -3: -1: -1: -3:",
                         Calls(h, "basic.archive.cleanup basic.load.default basic.archive basic.archive.x basic.load.x basic.load"))
        End Using
    End Sub

    <Fact>
    Public Sub ImportDisablesTheControlUntilTheEngineReportsIt()
        Dim file = Path.Combine(NewDir("import"), "imported.png")
        Png(file)
        Using h As New Host()
            ' A cancelled dialog still returns 0, but sends no import.begin note and leaves the
            ' control enabled.
            Import(h, Nothing)
            Assert.Equal(0, h.Returned)
            Assert.DoesNotContain("import.begin", h.Notes)
            Assert.True(h.Sphere.Enabled)
            Import(h, file)
            Dim progress = CType(Host.Field(Host.Field(h.Sphere, "_m3DPanel"), "mImportProgress"), Form)
            ' Right after the dialog closes, exactly one import note has arrived, and import.end
            ' is still to come.
            Assert.Equal({"import.begin"}, h.Notes.Where(Function(n) n.StartsWith("import.")))
            ' Both the control and its host window are disabled during the import; Or makes either
            ' one still being enabled fail the assert.
            Assert.False(h.Sphere.Enabled Or h.Window.Enabled)
            Assert.True(progress.Visible)
            ' import.end arrives while messages are pumped. After it, both are enabled again and
            ' the progress form is hidden.
            Assert.True(Host.WaitFor(Function() h.Notes.Contains("import.end")))
            Assert.True(h.Sphere.Enabled And h.Window.Enabled)
            Assert.False(progress.Visible)
            ' The toolbar then shows the imported file's name without its extension.
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel1") = "Filename: (imported)"))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWizardWritesTheFilesAndShowsProgress()
        Dim dir = NewDir("export")
        Using h As New Host()
            h.Send("doc.export")
            Dim w = Application.OpenForms.OfType(Of jaltaVel.frmSaveWizard)().Last()
            ' With no pages the wizard's Go is disabled. The wizard is closed so that Export later
            ' finds a new one.
            Assert.False(Find(w, "Button_Go").Enabled) ' nothing to export yet
            w.Close()
            h.Send("sceye.scan.now")
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel3") = "(Page 1/1)"))
            h.Send("sceye.scan.now")
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel3") = "(Page 2/2)"))
            Export(h, dir, "RButton_Pdf")
            Dim bar = CType(Host.Field(h.Sphere, "_ToolStripProgressBarGeneralProgress"), ToolStripProgressBar)
            Dim grid = CType(Find(CType(Host.Field(Host.Field(h.Sphere, "_m3DPanel"), "_mExportProgress"), Form), "DataGridView1"), DataGridView)
            ' Two scanned pages mean the bar ends at Maximum 2 and Value 2, and the
            ' export-progress grid lists two rows.
            Assert.True(Host.WaitFor(Function() bar.Visible AndAlso bar.Maximum = 2 AndAlso bar.Value = 2 AndAlso grid.Rows.Count = 2))
            Dim pdf = Assert.Single(Directory.GetFiles(dir))
            Assert.StartsWith("Document_", Path.GetFileName(pdf))
            ' The file content begins with the PDF header.
            Assert.StartsWith("%PDF", System.IO.File.ReadAllText(pdf))
            ' Each later export counts only its own pages.
            For i = 1 To 2
                Dim again = NewDir("again")
                Export(h, again, "RButton_Pdf")
                Assert.True(Host.WaitFor(Function() Directory.GetFiles(again).Length = 1))
                ' The short pump lets the last progress updates arrive before Maximum is read.
                ' Maximum staying 2, rather than growing to 4 or 6, is the point of the loop.
                Host.Pump(300)
                Assert.Equal(2, bar.Maximum)
            Next
            ' Two documents named by the date-time rule in one export get two files; a cancelled
            ' profile name saves no profile; an ID without a colon is listed as it is.
            h.Send("doc.new")
            ' A second document is created and all documents are pinned, so one export covers
            ' both.
            h.Send("doc.pin.all")
            Dim rules = NewDir("rule")
            h.Send("doc.export")
            w = Application.OpenForms.OfType(Of jaltaVel.frmSaveWizard)().Last()
            Dim profiles = CType(Find(w, "LV_Profiles"), ListView).Items.Count
            ' Armed before the click because the profile-name prompt is modal. Excluding the
            ' wizard keeps its own controls from matching "Cancel".
            Dim cancel = Answer(Function(f) f IsNot w AndAlso All(f).Any(Function(k) k.Text = "Cancel"), Sub(f) CType(Find(f, "Cancel"), Button).PerformClick())
            CType(Find(w, "Button_MinMaxProfiles"), Button).PerformClick() ' the profiles shown
            CType(Find(w, "Button_SaveProfile"), Button).PerformClick()
            ' A stopped timer proves the prompt appeared and was cancelled; the unchanged count
            ' then shows no profile was saved.
            Assert.False(cancel.Enabled)
            Assert.Equal(profiles, CType(Find(w, "LV_Profiles"), ListView).Items.Count)
            Find(w, "TextBox_Folderpath").Text = rules
            CType(Find(w, "RButton_RuleFilename"), RadioButton).Checked = True
            Find(w, "TextBox_RuleFilename").Text = "$(DATETIME)$"
            CType(Find(w, "Button_Go"), Button).PerformClick()
            ' Two documents under the same date-time rule must still give two distinct files.
            Assert.True(Host.WaitFor(Function() Directory.GetFiles(rules).Length = 2))
            Using x As New jaltaVel.frmSaveWizard()
                ' Uses a separate wizard instance, with no session, to check how a single
                ' identifier is listed.
                x.SetListOfExportDocumentIdentifiers(New List(Of String) From {"DOC0000001"})
                Assert.Equal("DOC0000001", CType(Find(x, "LV_Docs"), ListView).Items(0).Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PrintAndMailWriteAPdfAfterTheFreeLicenceNag()
        ' Print and mail each write their PDF under their own subfolder of this temp folder, which
        ' is why the search is per kind.
        Dim root = Path.Combine(Path.GetTempPath(), "sceye_sphere")
        Using h As New Host()
            Dim message As String = Nothing
            SkipNag()
            ' Reads the private message text and clicks OK. The timer stops after the first
            ' message box, so only one is captured.
            Answer(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f)
                                                                       message = CStr(Host.Field(f, "msgbox_text"))
                                                                       CType(Find(f, "OK"), Button).PerformClick()
                                                                   End Sub)
            h.Send("doc.print")
            Assert.Equal("ExportDocToPrint error", message) ' no document
            h.Send("sceye.scan.now")
            Assert.True(Host.WaitFor(Function() Docs(h) = 1))
            ' Each pass arms a new SkipNag, since an Answer timer handles only one form.
            For Each kind In {"print", "mail"}
                Dim nag = SkipNag()
                ' The PDF is opened with Process.Start, which throws Win32Exception under Mono.
                Dim ex = Record.Exception(Sub() h.Send("doc." & kind))
                ' A stopped nag timer shows the nag appeared and was skipped before the PDF was
                ' written.
                Assert.False(nag.Enabled)
                If ex IsNot Nothing Then Assert.IsType(Of ComponentModel.Win32Exception)(ex)
                ' Exactly one "print*.pdf" or "mail*.pdf" anywhere below that kind's folder.
                Assert.Single(Directory.GetFiles(Path.Combine(root, kind), kind & "*.pdf", SearchOption.AllDirectories))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RenameShowsTheNewNameInTheToolbar()
        Using h As New Host()
            h.Send("doc.new")
            ' A new document gets a "Document_" name; the label is awaited because it updates
            ' asynchronously.
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel1").StartsWith("Filename: (Document_")))
            Dim before = Label(h, "_ToolStripLabel1")
            ' Arms an answer for the form showing "Enter New Filename", types into its first
            ' TextBox and clicks OK. The pump lets the toolbar refresh before the caller reads it.
            Dim rename = Sub(name As String)
                             Answer(Function(f) All(f).Any(Function(k) k.Text = "Enter New Filename"), Sub(f)
                                                                                   All(f).OfType(Of TextBox).First().Text = name
                                                                                   CType(Find(f, "OK"), Button).PerformClick()
                                                                               End Sub)
                             h.Send("doc.rename")
                             Host.Pump(300)
                         End Sub
            ' A whitespace-only name counts as blank.
            rename("  ") ' a blank name keeps the old one
            Assert.Equal(before, Label(h, "_ToolStripLabel1"))
            rename("Renamed")
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel1") = "Filename: (Renamed)"))
        End Using
    End Sub

    <Fact>
    Public Sub TwainListsSelectsAndAcquiresIntoTheEngine()
        ' The folder where acquired TWAIN images are written as PNG; counting files there shows
        ' one acquire wrote one image.
        Dim twain = Path.Combine(Environment.GetEnvironmentVariable("AppData"), "SceyeSphere", "Twain")
        ' Kept so the Finally below can restore the variable for later tests.
        Dim sources = Environment.GetEnvironmentVariable("DTWAIN_SOURCES")
        Using h As New Host()
            Dim id As Integer
            ' Two sources come back as "A;B;", each followed by a separator.
            Assert.Equal("A;B;", h.Send("twain.source.getlist"))
            h.Send("twain.source.set.B")
            Assert.Equal(0, h.Returned)
            Dim before = Directory.GetFiles(twain, "*.png").Length
            Dim n = Docs(h)
            ' id is passed ByRef so the command can set it. A successful acquire answers an empty
            ' string.
            Dim log = Host.Capture(Sub() Assert.Equal("", h.Send("twain.source.acquire", id)))
            Assert.Equal(0, h.Returned)
            Assert.Contains("twain: DTWAIN_SelectSourceByNameW(B)", log)
            Assert.Equal(before + 1, Directory.GetFiles(twain, "*.png").Length)
            ' The acquired image then becomes one more document.
            Assert.True(Host.WaitFor(Function() Docs(h) = n + 1))
            Assert.True(Find(h.Sphere, "ProgressBarHotFolder").Visible)
            ' Without scanners: an empty list, and the acquire is refused.
            Environment.SetEnvironmentVariable("DTWAIN_SOURCES", Path.Combine(twain, "none"))
            ' The Finally restores the variable even when an assert fails, so other tests still
            ' see both sources.
            Try
                Assert.Equal("", h.Send("twain.source.getlist"))
                Assert.Equal("Twain scanner not ready", h.Send("twain.source.acquire", id))
                ' A refused acquire sets the answer id to -1 and returns -5.
                Assert.Equal({-1, -5}, {id, h.Returned})
            Finally
                Environment.SetEnvironmentVariable("DTWAIN_SOURCES", sources)
            End Try
            ' twain.source and twain.source.set without an argument answer -3, and the unknown
            ' twain.x.y answers -1.
            Assert.Equal("-3: -3: -1:", Calls(h, "twain.source twain.source.set twain.x.y"))
        End Using
    End Sub

    <Fact>
    Public Sub HotFolderFilesBecomeDocuments()
        Dim dir = NewDir("hot")
        Using h As New Host()
            ' Everything after "hotfolder.set." is the path. The command stores the global
            ' setting, then passes the path to the engine, in that order. Because Calls splits on
            ' spaces, this works only while the AppData path has none.
            Assert.Equal("0:SetGlobalStringSetting(HotFolder|Path, " & dir & "),SetHotFolderPath(" & dir & ")", Calls(h, "hotfolder.set." & dir))
            Assert.Contains("engine: ToogleHotFolder(True)", Host.Capture(Sub() h.Send("hotfolder.on")))
            Png(Path.Combine(dir, "dropped.png"))
            ' A dropped file becomes a document named after the file without its extension.
            Assert.True(Host.WaitFor(Function() Label(h, "_ToolStripLabel1") = "Filename: (dropped)"))
            Assert.True(Find(h.Sphere, "ProgressBarHotFolder").Visible)
            Assert.Contains("engine: ToogleHotFolder(False)", Host.Capture(Sub() h.Send("hotfolder.off")))
            Dim n = Docs(h)
            Png(Path.Combine(dir, "ignored.png"))
            ' After hotfolder.off, a second of pumping must not turn a new file into a document.
            Host.Pump(1000)
            Assert.Equal(n, Docs(h))
            Assert.Equal("-3: -1:", Calls(h, "hotfolder.set hotfolder.x"))
        End Using
    End Sub

    <Fact>
    Public Sub CommandsThatActAnswerZero()
        Using h As New Host()
            ' These act and answer 0 rather than falling through to -1.
            Assert.Equal("0:AddCommand(PasteFromClippboard) 0:AddCommand(PasteFromClippboard) 0:ToogleHotFolder(True) " &
                         "0:ToogleHotFolder(False) 0:",
                         Calls(h, "page.paste edit.paste hotfolder.on hotfolder.off twain.source.getlist"))
        End Using
    End Sub

    <Fact>
    Public Sub TwainScanWithAnIndexOutOfRangeReturnsBeforeAnyTwainCall()
        Dim t As New SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain()
        ' Two sources mean valid indices 0 and 1, so 2 and -1 are both out of range.
        Assert.Equal(2, t.GetSourcesList(True).Count)
        Dim log = Host.Capture(Sub()
                              Assert.Equal(-1, t.Scan_With_GUI(2))
                              Assert.Equal(-1, t.Scan_With_GUI(-1))
                          End Sub)
        ' Both calls return -1 before any "twain:" line is printed.
        Assert.DoesNotContain("twain:", log)
    End Sub

End Class
