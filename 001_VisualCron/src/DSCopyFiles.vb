Partial Class DSCopyFiles
Partial Class CopyFilesDataTable

End Class

End Class
