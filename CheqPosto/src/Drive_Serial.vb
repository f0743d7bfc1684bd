' Reads the serial number of a drive's volume through the Win32 GetVolumeInformationA call, given
' only a drive letter.
Imports Microsoft.VisualBasic.Compatibility

Module Drive_Serial
    Public Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal pVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer

    Public Const MAX_FILENAME_LEN As Short = 256

    Public Function DriveSerial(ByVal sDrv As String) As Integer
        Dim MaxComponentLen As Integer, flags As Integer, drvSerialNumber As Integer
        ' These fixed-length buffers give the API room to write the volume and file system names;
        ' only the serial number is returned afterward.
        Dim VolumeName As New VB6.FixedLengthString(MAX_FILENAME_LEN)
        Dim FileSystemName As New VB6.FixedLengthString(MAX_FILENAME_LEN)

        ' sDrv is a bare drive letter, so "C" becomes the root path "C:\".
        GetVolumeInformation(sDrv & ":\", VolumeName.Value, MAX_FILENAME_LEN, drvSerialNumber, MaxComponentLen, flags, FileSystemName.Value, MAX_FILENAME_LEN)
        DriveSerial = drvSerialNumber
    End Function
End Module
