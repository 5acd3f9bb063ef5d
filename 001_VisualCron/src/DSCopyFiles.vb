''' <summary>
''' A separate class from DSCopyFiles, so members added here never extend it.
''' </summary>
Friend Class DSCopyFile 
Public Class DSCopyFilesDataTable

End Class

End Class
