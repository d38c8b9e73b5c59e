' Compresses or decompresses one file with .NET's DeflateStream through a two-step Windows Forms
' panel flow. The user picks a mode, the next button swaps the first group box for the compress or
' decompress panel, and that panel's action button validates the path and runs a chunked stream
' copy. Afterwards a shared results panel shows both paths and sizes. Compression writes beside
' the source with ".kompres" appended, and decompression writes to the same folder with the last
' extension removed.
Imports System.IO
Imports System.IO.Compression

Public Class Form1
    ''' <summary>
    ''' Picks both the stream class and, when compressing, the output extension; both action
    ''' handlers pass Deflate.
    ''' </summary>
    Private Enum enuAlgorithm As Integer
        Deflate = 0
        GZip = 1
    End Enum

    ' METHODS:
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = 213
    End Sub

    Private Sub rbtKompresuj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtKompresuj.CheckedChanged

    End Sub

    ''' <summary>
    ''' The chosen action button takes the next button's horizontal spot and its panel takes the
    ''' first group's top, so the panel appears where the hidden group was; with neither radio
    ''' checked nothing changes.
    ''' </summary>
    Private Sub btnNastavi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNastavi.Click
        If rbtKompresuj.Checked = True Then
            btnKompresuj.Left = btnNastavi.Left
            btnNastavi.Visible = False
            btnKompresuj.Visible = True
            grpKompresuj.Top = GroupBox1.Top
            GroupBox1.Visible = False
        End If
        If rbtDekompresuj.Checked = True Then
            btnDekompresuj.Left = btnNastavi.Left
            btnNastavi.Visible = False
            btnDekompresuj.Visible = True
            grpDekompresuj.Top = GroupBox1.Top
            GroupBox1.Visible = False
        End If


    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The text box is only filled when the dialog returns OK, so cancelling keeps any path already
    ''' typed.
    ''' </summary>
    Private Sub btnBrowseCompress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseCompress.Click
        Dim dialog As New OpenFileDialog
        With dialog
            .InitialDirectory = "c:\"
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 2
            .Multiselect = False
            .CheckFileExists = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtFileToCompress.Text = .FileName()
            End If
            .Dispose()
        End With
        dialog = Nothing
    End Sub

    ''' <summary>
    ''' On a validation or compression error the panel stays up so the user can retry; on success
    ''' the button is disabled, so a second click cannot run the copy again.
    ''' </summary>
    Private Sub btnKompresuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKompresuj.Click
        If ValidateFile(txtFileToCompress.Text.Trim) = False Then
            txtFileToCompress.Focus()
            Exit Sub
        End If
        Dim algorithm As enuAlgorithm = enuAlgorithm.Deflate
        Try
            CompressFile(txtFileToCompress.Text.Trim, algorithm)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try
        grpRezultati.Top = GroupBox1.Top
        grpKompresuj.Visible = False
        btnKompresuj.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies the file in 4096-byte chunks through the compressor until Read returns 0, e.g. a
    ''' 10000-byte file is read as 4096, 4096, 1808, then 0. The output "a.txt" becomes
    ''' "a.txt.kompres", and FileMode.Create overwrites any existing file of that name.
    ''' </summary>
    Private Sub CompressFile(ByVal pFileName As String, ByVal pAlgorithm As enuAlgorithm)
        Dim buffer() As Byte
        Dim zipStream As System.IO.Stream = Nothing
        Dim origFile As System.IO.FileStream
        Dim compFile As System.IO.FileStream = Nothing
        Dim compressExtension As String
        Dim bytRead As Integer
        If pAlgorithm = enuAlgorithm.Deflate Then
            compressExtension = ".kompres"
        Else
            compressExtension = ".gz"
        End If
        ' Opened before the Try, so if this fails no output file is created and the Finally block
        ' does not run.
        origFile = New System.IO.FileStream(pFileName, IO.FileMode.Open)
        Try
            compFile = New System.IO.FileStream(pFileName + compressExtension, FileMode.Create)
            If pAlgorithm = enuAlgorithm.Deflate Then
                zipStream = New DeflateStream(compFile, CompressionMode.Compress)
            Else
                zipStream = New GZipStream(compFile, CompressionMode.Compress)
            End If
            ReDim buffer(4095)
            Do
                bytRead = origFile.Read(buffer, 0, buffer.Length)
                If bytRead = 0 Then
                    Exit Do
                Else
                    zipStream.Write(buffer, 0, bytRead)
                End If
            Loop
        Finally
            ' The compression stream is closed first so it flushes its last block into compFile;
            ' closing compFile first would lose the tail. The streams are closed on an error too,
            ' so no file stays locked.
            If zipStream IsNot Nothing Then zipStream.Close()
            origFile.Close()
            If compFile IsNot Nothing Then compFile.Close()
        End Try
        ' The labels are filled only after the Finally block, so the compressed size includes the
        ' final block flushed on close.
        lblOrigFajl.Text = pFileName
        lblVelicinaOrig.Text = (New FileInfo(pFileName)).Length.ToString & " bytova"
        lblKomprFajl.Text = pFileName & compressExtension
        lblVelicinaKompr.Text = (New FileInfo(pFileName & compressExtension)).Length.ToString & " bytova"
    End Sub

    ''' <summary>
    ''' Builds the output path from the input's directory and its name minus the last extension,
    ''' e.g. "C:\d\a.txt.kompres" becomes "C:\d\a.txt". Here the decompressor wraps the input
    ''' stream, the reverse of CompressFile.
    ''' </summary>
    Private Sub UnCompressFile(ByVal pFileName As String, ByVal pAlgorithm As enuAlgorithm)
        Dim buffer() As Byte
        Dim zipStream As System.IO.Stream = Nothing
        Dim origFile As System.IO.FileStream
        Dim destFile As System.IO.FileStream = Nothing
        Dim compressExtension As String
        Dim bytRead As Integer
        Dim destFileDir, destFileNoEx As Object
        If pAlgorithm = enuAlgorithm.Deflate Then
            compressExtension = ".txt"
        Else
            compressExtension = ".txt"
        End If
        origFile = New System.IO.FileStream(pFileName, IO.FileMode.Open)
        destFileNoEx = IO.Path.GetFileNameWithoutExtension(pFileName)
        destFileDir = IO.Path.GetDirectoryName(pFileName)


        Try
            ' FileMode.Create overwrites an existing file at that path, including the original
            ' uncompressed file if it is still there.
            destFile = New System.IO.FileStream(destFileDir + "\" + destFileNoEx, FileMode.Create)
            If pAlgorithm = enuAlgorithm.Deflate Then
                zipStream = New DeflateStream(origFile, CompressionMode.Decompress)
            Else
                zipStream = New GZipStream(origFile, CompressionMode.Decompress)
            End If
            ReDim buffer(4095)
            Do
                bytRead = zipStream.Read(buffer, 0, buffer.Length)
                If bytRead = 0 Then
                    Exit Do
                Else
                    destFile.Write(buffer, 0, bytRead)
                End If
            Loop
        Catch When destFile IsNot Nothing
            ' Data that is not valid Deflate stops the read part way, so the cut-off output is removed.
            destFile.Close()
            IO.File.Delete(destFile.Name)
            ' Rethrowing keeps the original exception for the caller's message box; the Finally
            ' block still runs, and closing destFile again there has no further effect.
            Throw
        Finally
            If zipStream IsNot Nothing Then zipStream.Close()
            origFile.Close()
            If destFile IsNot Nothing Then destFile.Close()
        End Try
        lblOrigFajl.Text = pFileName
        lblVelicinaOrig.Text = (New FileInfo(pFileName)).Length.ToString & " bytova"
        lblKomprFajl.Text = destFileDir + "\" + destFileNoEx
        lblVelicinaKompr.Text = (New FileInfo(destFileDir + "\" + destFileNoEx)).Length.ToString & " bytova"
        ' The results panel is shared with compression, so its captions are switched to
        ' decompression wording here.
        Label4.Text = "Dekompresovani fajl:"
        Label5.Text = "Veličina dekompresovanog fajla:"
    End Sub

    ''' <summary>
    ''' Checks for an empty name first, then for an existing file, and shows a message before each
    ''' False. Callers pass trimmed text, so input made only of spaces counts as empty.
    ''' </summary>
    Private Function ValidateFile(ByVal pFileName As String) As Boolean
        If pFileName.Length = 0 Then
            MessageBox.Show("Niste upisali ime fajla!", "Information required", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False
        End If
        If IO.File.Exists(pFileName) = False Then
            MessageBox.Show("Nema toga fajla!", "Information required", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False
        End If
        Return True
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim dialog As New OpenFileDialog
        With dialog
            .InitialDirectory = "c:\"
            ' Only ".kompres" files are offered, the extension that CompressFile appends.
            .Filter = "txt files (*.kompres)|*.kompres"
            .FilterIndex = 2
            .Multiselect = False
            .CheckFileExists = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtFileToDeCompress.Text = .FileName()
            End If
            .Dispose()
        End With
        dialog = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors the compress handler: validate, run the copy, show errors without leaving the panel,
    ''' then show the results panel.
    ''' </summary>
    Private Sub btnDekompresuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDekompresuj.Click
        If ValidateFile(txtFileToDeCompress.Text.Trim) = False Then
            txtFileToDeCompress.Focus()
            Exit Sub
        End If
        Dim algorithm As enuAlgorithm = enuAlgorithm.Deflate
        Try
            UnCompressFile(txtFileToDeCompress.Text.Trim, algorithm)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try
        grpRezultati.Top = GroupBox1.Top
        grpDekompresuj.Visible = False
        btnDekompresuj.Enabled = False
    End Sub
End Class
