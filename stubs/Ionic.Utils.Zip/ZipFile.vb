' Stand-in for Ionic.Utils.Zip.ZipFile, the old namespace of DotNetZip: hands each call on to the
' DotNetZip package's Ionic.Zip.ZipFile (PackageReference DotNetZip in src/FenlaNia.vbproj).
Namespace Global.Ionic.Utils.Zip

    Public Class ZipFile
        Implements IDisposable

        Private ReadOnly objZip As Ionic.Zip.ZipFile

        Public Sub New()
            objZip = New Ionic.Zip.ZipFile()
        End Sub

        ''' <summary>Reads an existing archive.</summary>
        Public Sub New(ByVal strFileName As String)
            objZip = Ionic.Zip.ZipFile.Read(strFileName)
        End Sub

        Public WriteOnly Property Encoding As System.Text.Encoding
            Set(value As System.Text.Encoding)
                objZip.AlternateEncoding = value
                objZip.AlternateEncodingUsage = Ionic.Zip.ZipOption.Always
            End Set
        End Property

        Public WriteOnly Property Password As String
            Set(value As String)
                objZip.Password = value
            End Set
        End Property

        Public WriteOnly Property Comment As String
            Set(value As String)
                objZip.Comment = value
            End Set
        End Property

        Public Sub AddDirectory(ByVal strDirectory As String, ByVal strDirectoryInArchive As String)
            objZip.AddDirectory(strDirectory, strDirectoryInArchive)
        End Sub

        Public Sub ExtractAll(ByVal strPath As String)
            objZip.ExtractAll(strPath, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
        End Sub

        Public Sub Save(ByVal strFileName As String)
            objZip.Save(strFileName)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            objZip.Dispose()
        End Sub
    End Class

End Namespace
