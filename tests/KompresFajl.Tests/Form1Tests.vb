Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports Xunit

' Drives Form1 as a user would, under Xvfb and MONO_IOMAP=all (see README.md).
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own empty directory under the temp path; xUnit builds a new instance per
    ''' test, so the constructor and Dispose bracket every single test.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "KompresFajl-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The two lines repeated 50 times make the text highly redundant, so the compress test can
    ''' require the packed file to be smaller; the č and ž also carry non-ASCII characters through
    ''' the round trip.
    ''' </summary>
    Private ReadOnly text As String = String.Concat(Enumerable.Repeat("Prvi red fajla" & vbCrLf & "Drugi red, malo duži" & vbCrLf, 50))

    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deletes recursively, taking along any .kompres or restored files a test produced.
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' The form must be shown: a child control's Visible reads False while its form is hidden, so
    ''' the visibility assertions depend on Show.
    ''' </summary>
    Private Function Started() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Both radio buttons are set explicitly before Nastavi is clicked, so the form always moves on
    ''' to the compress stage (True) or the decompress stage (False).
    ''' </summary>
    Private Function Continued(ByVal compress As Boolean) As Form1
        Dim form As Form1 = Started()
        form.rbtKompresuj.Checked = compress
        form.rbtDekompresuj.Checked = Not compress
        form.btnNastavi.PerformClick()
        Return form
    End Function

    Private Function WriteSample() As String
        Dim name As String = Path.Combine(dir, "a.txt")
        File.WriteAllText(name, text)
        Return name
    End Function

    ' Clicks the button and answers the modal dialog it opens, from a timer: a message box is read and
    ' closed; in a file dialog, chooseFile is typed into the focused name box and Open pressed. Returns
    ' the message, or the file dialog's combo box texts (its filter among them).
    Private Function Answer(ByVal button As Button, Optional ByVal chooseFile As String = Nothing) As String
        ' Written by the tick handler and returned after the click; it stays Nothing if no dialog
        ' appears.
        Dim seen As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, so its ticks still fire while PerformClick
        ' is blocked inside the dialog's modal message loop.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                ' The snapshot is needed because closing a dialog changes OpenForms during the
                ' loop; any open form other than Form1 is taken to be the dialog.
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If TypeOf dialog Is Form1 Then Continue For
                    ' Stopped at once so a later tick cannot act on the same dialog a second time.
                    timer.Stop()
                    If chooseFile Is Nothing Then
                        ' This relies on the message box form having a private instance field
                        ' named msgbox_text; without it GetField returns Nothing and the call
                        ' throws.
                        seen = CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog))
                        dialog.Close()
                    Else
                        Dim controls As List(Of Control) = AllControls(dialog)
                        ' The combo texts are read before the file name is typed, so the typed
                        ' name is not part of the result.
                        seen = String.Join("|", controls.OfType(Of ComboBox)().Select(Function(c) c.Text))
                        ' First throws if no combo box has focus, which fails the test rather than
                        ' leaving the dialog open.
                        controls.OfType(Of ComboBox)().First(Function(c) c.Focused).Text = chooseFile
                        ' The button is matched by its exact text "Open".
                        controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        ' The timer is disposed even if the click throws, so no later tick reaches another test's
        ' dialog.
        Try
            button.PerformClick()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Walks depth-first and lists each parent before its descendants, so nested combo boxes and
    ''' buttons inside the dialog are also found.
    ''' </summary>
    Private Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In parent.Controls
            all.Add(c)
            all.AddRange(AllControls(c))
        Next
        Return all
    End Function

    <Fact>
    Public Sub Start_ShowsOnlyTheModeChooserCutTo213High()
        Using form As Form1 = Started()
            Assert.Equal("Kompresovanje/dekompresovanje fajlova", form.Text)
            ' After Start only the chooser is on screen, and the window is exactly 213 pixels
            ' high.
            Assert.Equal(213, form.Height)
            Assert.True(form.GroupBox1.Visible AndAlso form.btnNastavi.Visible AndAlso form.Button1.Visible)
            Assert.False(form.btnKompresuj.Visible)
            Assert.False(form.btnDekompresuj.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' The third case checks neither option; the chooser then stays and no action button appears.
    ''' </summary>
    <Theory>
    <InlineData(True, False)>
    <InlineData(False, True)>
    <InlineData(False, False)>
    Public Sub Nastavi_PutsTheChosenGroupAndButtonInTheChoosersPlace(ByVal compress As Boolean, ByVal decompress As Boolean)
        Using form As Form1 = Started()
            form.rbtKompresuj.Checked = compress
            form.rbtDekompresuj.Checked = decompress
            form.btnNastavi.PerformClick()
            Dim chosen As Boolean = compress OrElse decompress
            Assert.Equal(Not chosen, form.GroupBox1.Visible)
            Assert.Equal(Not chosen, form.btnNastavi.Visible)
            Assert.Equal(compress, form.btnKompresuj.Visible)
            Assert.Equal(decompress, form.btnDekompresuj.Visible)
            If chosen Then
                Dim group As GroupBox = If(compress, form.grpKompresuj, form.grpDekompresuj)
                Dim button As Button = If(compress, form.btnKompresuj, form.btnDekompresuj)
                Assert.Equal(form.GroupBox1.Top, group.Top)
                Assert.Equal(form.btnNastavi.Left, button.Left)
                ' The moved group must fit inside the client area and not be cut off by the window
                ' height.
                Assert.True(group.Bottom < form.ClientSize.Height)
            End If
        End Using
    End Sub

    <Fact>
    Public Sub BrowseCompress_PutsTheChosenFileInTheField()
        Dim name As String = WriteSample()
        Using form As Form1 = Continued(True)
            Answer(form.btnBrowseCompress, name)
            Assert.Equal(name, form.txtFileToCompress.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Compress_WritesRawDeflateBesideTheFileAndShowsBothSizes()
        Dim name As String = WriteSample()
        Using form As Form1 = Continued(True)
            form.txtFileToCompress.Text = name
            form.btnKompresuj.PerformClick()
            Dim packed As String = name & ".kompres"
            ' The output is opened with DeflateStream and no header is skipped, so the test
            ' requires raw deflate data rather than a gzip or zlib wrapper.
            Using inflated As New DeflateStream(File.OpenRead(packed), CompressionMode.Decompress), reader As New StreamReader(inflated)
                Assert.Equal(text, reader.ReadToEnd())
            End Using
            ' This holds only because the sample text is repetitive; a short or random file could
            ' grow when compressed.
            Assert.True(New FileInfo(packed).Length < New FileInfo(name).Length)
            Assert.Equal(name, form.lblOrigFajl.Text)
            Assert.Equal(New FileInfo(name).Length & " bytova", form.lblVelicinaOrig.Text)
            Assert.Equal(packed, form.lblKomprFajl.Text)
            Assert.Equal(New FileInfo(packed).Length & " bytova", form.lblVelicinaKompr.Text)
            Assert.Equal(form.GroupBox1.Top, form.grpRezultati.Top)
            Assert.False(form.btnKompresuj.Enabled)
        End Using
    End Sub

    <Theory>
    <InlineData("", "Niste upisali ime fajla!")>
    <InlineData("nema.txt", "Nema toga fajla!")>
    Public Sub Compress_RefusesAnEmptyFieldOrAMissingFileAndWritesNothing(ByVal typed As String, ByVal message As String)
        Using form As Form1 = Continued(True)
            ' An empty case leaves the field empty; otherwise it names a file in the empty test
            ' directory, which does not exist.
            form.txtFileToCompress.Text = If(typed = "", "", Path.Combine(dir, typed))
            Assert.Equal(message, Answer(form.btnKompresuj))
            ' The directory must still be empty, so a refused compression writes no output file.
            Assert.Empty(Directory.GetFiles(dir))
            ' The button stays enabled so the user can correct the name and try again.
            Assert.True(form.btnKompresuj.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Compress_ReportsAnOutputInUseAndReleasesTheFile()
        Dim name As String = WriteSample()
        ' The output path is held open with FileShare.None, so the form's attempt to create it
        ' fails; Using releases it only after the checks.
        Using form As Form1 = Continued(True), inUse As New FileStream(name & ".kompres", FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            form.txtFileToCompress.Text = name
            ' Only that some message appeared is checked, not its wording.
            Assert.NotNull(Answer(form.btnKompresuj))
            Assert.True(form.btnKompresuj.Enabled)
            ' Opening the source exclusively throws if the form still holds it open, which proves
            ' its read stream was closed after the failure.
            File.Open(name, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
        End Using
    End Sub

    <Fact>
    Public Sub BrowseDecompress_OffersKompresFilesAndPutsTheChosenOneInTheField()
        Dim name As String = Path.Combine(dir, "a.txt.kompres")
        ' An empty file is enough because browsing only picks a name and does not read it.
        File.WriteAllText(name, "")
        Using form As Form1 = Continued(False)
            Assert.Contains("(*.kompres)", Answer(form.Button2, name))
            Assert.Equal(name, form.txtFileToDeCompress.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Decompress_RestoresTheOriginalBesideItAndRenamesTheCaptions()
        Dim name As String = WriteSample()
        ' The first form produces the .kompres file, and the original is then deleted so
        ' decompression has to recreate it.
        Using form As Form1 = Continued(True)
            form.txtFileToCompress.Text = name
            form.btnKompresuj.PerformClick()
        End Using
        File.Delete(name)
        Using form As Form1 = Continued(False)
            form.txtFileToDeCompress.Text = name & ".kompres"
            form.btnDekompresuj.PerformClick()
            Assert.Equal(text, File.ReadAllText(name))
            ' The decompressed size is shown in the same label that compression uses for the
            ' packed size, with only the captions renamed.
            Assert.Equal(New FileInfo(name).Length & " bytova", form.lblVelicinaKompr.Text)
            Assert.Equal("Dekompresovani fajl:", form.Label4.Text)
            Assert.Equal("Veličina dekompresovanog fajla:", form.Label5.Text)
            Assert.False(form.btnDekompresuj.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Decompress_ReportsDataThatIsNotDeflateAndLeavesNoOutput()
        Dim name As String = Path.Combine(dir, "a.txt")
        ' Plain text is not valid deflate data, so inflating it has to fail.
        File.WriteAllText(name & ".kompres", "not deflate data")
        Using form As Form1 = Continued(False)
            form.txtFileToDeCompress.Text = name & ".kompres"
            Assert.NotNull(Answer(form.btnDekompresuj))
            ' Nothing may be left at the target path after the failed inflate.
            Assert.False(File.Exists(name))
            Assert.True(form.btnDekompresuj.Enabled)
            ' The exclusive open proves the form closed the input stream after the failure.
            File.Open(name & ".kompres", FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
        End Using
    End Sub

    <Fact>
    Public Sub Izlaz_ClosesTheWindowAndEndsTheProgram()
        ' The form is not shown here; Application.Run shows it and runs the message loop until it
        ' closes.
        Dim form As New Form1
        Dim closed As Boolean
        AddHandler form.FormClosed, Sub() closed = True
        ' Shown fires once the window is up inside Run, so the click happens with a live message
        ' loop.
        AddHandler form.Shown,
            Sub()
                form.Button1.PerformClick()
                ' A click that leaves the window open must fail the test, not hang it.
                If Not closed Then form.Dispose()
            End Sub
        ' Run returns only after the form has closed, whether by the button or by the fallback
        ' Dispose.
        Application.Run(form)
        Assert.True(closed)
    End Sub
End Class
