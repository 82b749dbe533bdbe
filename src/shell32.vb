Imports System.Runtime.InteropServices

''' <summary>
''' Wraps SHGetFileInfo to get the icon for a file type.
''' </summary>
Public Class Shell32

    ''UINT SHGetFileInfo (
    'LPCTSTR pszPath, // pointer to a null-terminated string of maximum length MAX_PATH that contains the path and file name.
    '                 // Both absolute and relative paths are valid. If you use a prefix of "\\?\", the function allows 
    '                 // paths up to 32,767 characters long. However, if <b>uFlags</b> does not specify 
    '                 // SHGFI_PIDL, <i>pszPath</i> can only have a maximum length of MAX_PATH. 
    'DWORD dwFileAttributes, // combination of one or more file attribute flags (FILE_ATTRIBUTE_ ) If <b>uFlags</b> 
    'does not include the SHGFI_USEFILEATTRIBUTES flag, this parameter is ignored.
    'SHFILEINFO * psfi, // pointer to the SHFILEINFO structure to receive the file information. 
    'UINT cbFileInfo, // size, in bytes, of the SHFILEINFO structure pointed to by the <i>psfi</i> parameter.
    'UINT uFlags // flags that specify the file information to retrieve. 
    ');

    <DllImport("Shell32.dll")> _
    Private Shared Function SHGetFileInfo(ByVal pszPath As [String], ByVal dwFileAttributes As UInt32, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As UInteger, ByVal uFlags As UInt32) As IntPtr

    End Function

    <DllImport("User32.dll")> _
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean

    End Function

    ' <summary>
    '/ Struct used by SHGetFileInfo function
    '/ </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SHFILEINFO
        ''' <summary>
        ''' Field order and the fixed string sizes must match the native structure, since layout is
        ''' sequential.
        ''' </summary>
        Public hIcon As IntPtr
        ' : handle to the icon that represents the file
        Public iIcon As Integer
        ' : index of the icon image within the system image list
        Public dwAttributes As UInt32
        ' : SFGAO_ flags
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=260)> _
        Public szDisplayName As String
        ' : display name (or path name) of the file
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=80)> _
        Public szTypeName As String
        ' : type name of the file
    End Structure
    ' <summary>
    '/ Gets an icon from a file
    '/ </summary>
    '
    ''/ <param name="filePath">The path to the file to extract the icon from</param>
    ''/ <returns>The icon object of the icon</returns>
    Public Shared Function GetIcon(ByVal filePath As String) As System.Drawing.Icon
        Dim fileExtension As String, noIcon As System.Drawing.Icon
        ' Only the extension is passed, so all files sharing an extension get the same icon. A
        ' path without an extension passes an empty string.
        fileExtension = System.IO.Path.GetExtension(filePath)

        ' Marshal.SizeOf gives the native side the structure size it expects.
        Dim fi As New SHFILEINFO
        Try
            SHGetFileInfo(fileExtension, 128, fi, _
                System.Convert.ToUInt32(Marshal.SizeOf(fi)), _
                System.Convert.ToUInt32(&H111))
        Catch ex As DllNotFoundException
            ' Without the Windows shell (Mono) the file type has a blank placeholder icon.
            Return System.Drawing.Icon.FromHandle(New System.Drawing.Bitmap(16, 16).GetHicon())
        End Try
        ' An Icon from FromHandle does not own the native handle, so a copy is returned and the
        ' native handle is destroyed here.
        Dim tmpIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(fi.hIcon)
        noIcon = CType(tmpIcon.Clone(), System.Drawing.Icon)
        tmpIcon.Dispose()
        DestroyIcon(fi.hIcon)
        Return noIcon
    End Function 'GetIcon
End Class
