Imports System.IO
Imports System.Windows.Forms
Imports System.IO.Compression
Imports System.Diagnostics

Friend Class Maintenance

    Public Shared Sub CreateZipArchive(sourceFilePath As String, zipFilePath As String, Optional CheckIfFileExists As Boolean = True)
        ' Provjeri postoji li datoteka
        If CheckIfFileExists Then
            ' With the check off, a missing source still throws when it is opened for reading, but
            ' only after the zip file has already been created or truncated.
            If Not File.Exists(sourceFilePath) Then
                Throw New FileNotFoundException("Datoteka za arhiviranje nije pronađena.", sourceFilePath)
            End If
        End If

        ' Kreiraj .zip arhivu i dodaj datoteku
        Using zipStream As New FileStream(zipFilePath, FileMode.Create)
            Using zipArchive As New ZipArchive(zipStream, ZipArchiveMode.Create)
                ' Only the file name is stored, without its folder, so unpacking puts the file
                ' directly in the target folder.
                Dim entryName As String = Path.GetFileName(sourceFilePath)
                Dim zipEntry As ZipArchiveEntry = zipArchive.CreateEntry(entryName)

                ' Upisi sadržaj datoteke u ZipEntry
                Using fileStream As New FileStream(sourceFilePath, FileMode.Open, FileAccess.Read)
                    Using entryStream As Stream = zipEntry.Open()
                        fileStream.CopyTo(entryStream)
                    End Using
                End Using
            End Using
        End Using

    End Sub

    Public Shared Sub UnzipArchive(sourceZipFilePath As String, targetZipFilePath As String, Optional CheckIfSrcFileExists As Boolean = True)

        If CheckIfSrcFileExists Then
            ' Provjeri postoji li .zip arhiva
            If Not File.Exists(sourceZipFilePath) Then
                Throw New FileNotFoundException("Arhivirana datoteka nije pronađena.", sourceZipFilePath)
            End If
        End If

        ' Otvori .zip arhivu
        Try
            ' Any failure here, including a file that already exists in the target folder, is
            ' shown to the user and then rethrown, so the caller does not go on as if extraction
            ' succeeded.
            ZipFile.ExtractToDirectory(sourceZipFilePath, targetZipFilePath)
        Catch ex As Exception
            TransMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.None)
            Throw
        End Try
    End Sub

    Public Shared Function PickFolderBrowserDialog(Optional InitDir As String = "") As String
        Using dialog As New FolderBrowserDialog()
            dialog.RootFolder = Environment.SpecialFolder.MyComputer
            If InitDir <> "" Then dialog.SelectedPath = InitDir

            If dialog.ShowDialog() = DialogResult.OK Then
                Return dialog.SelectedPath
            End If
        End Using

        ' An empty string means the user cancelled.
        Return ""

    End Function

    Public Shared Function PickFileFolderBrowserDialog(
        Optional InitDir As String = "",
        Optional CustomPlace1 As String = "",
        Optional CustomPlace2 As String = ""
        ) As String

        Using openFileDialog As New OpenFileDialog()
            ' Postavi filter na "none", što će onemogućiti prikaz datoteka
            openFileDialog.Filter = "foldersOnly|*.none"
            openFileDialog.CheckFileExists = False ' makni check, jer ne selektiramo ni jednu datoteku - samo fasciklu
            openFileDialog.CheckPathExists = False

            If InitDir <> "" Then openFileDialog.InitialDirectory = InitDir
            If CustomPlace1 <> "" Then openFileDialog.CustomPlaces.Add(CustomPlace1)
            If CustomPlace2 <> "" Then openFileDialog.CustomPlaces.Add(CustomPlace2)

            openFileDialog.Title = "Izaberite mapu - kliknite na 'Otvori' da biste vratili ime otvorene fascikle"
            openFileDialog.FileName = "OpenFldrPath" ' File Dialog ima mogućnost da neku folder putanju preuzme kao ime file-a. zato postavimo default ime file-a (koji ne smije postojati u folderu na onom disku koji je selektiran - inače će dialog ispisati grešku). U potvrđenom slučaju, samo ćemo uzeti putanju foldera - i izbaciti u return definirano ime file-a 

            If openFileDialog.ShowDialog() = DialogResult.OK Then
                ' FileName comes back as the chosen folder plus the placeholder name, so taking
                ' its parent leaves just the folder path.
                Return Directory.GetParent(openFileDialog.FileName).FullName
            End If
        End Using

        Return ""

    End Function

    Public Shared Sub OpenWithDefaultProgram(path As String)
        ' The quotes keep a path with spaces as one argument. Disposing only releases the process
        ' handle and does not wait for the window.
        Using explorer As Process = Process.Start("explorer", """" & path & """")
        End Using
    End Sub

End Class
