Public NotInheritable Class FileCollector

    Public Matches As New Collection
    Public DirectoryCount As Integer
    Public ProcessedCount As Integer

    Public Function CollectFiles(ByVal strExtentions As String(), ByVal strPath As String, ByVal processEvents As Boolean) As Collection
        Dim colFiles As Collection = Nothing

        Dim i As Integer

        'Call the Application.DoEvents to make sure the form 
        'doesn't lock up.

        If processEvents Then

            System.Windows.Forms.Application.DoEvents()

        End If

        'Directory info object that allows me to get the path 
        'information.

        Dim objDirectory As New System.IO.DirectoryInfo(strPath)

        Dim objFile As System.IO.FileInfo() = objDirectory.GetFiles()

        Dim objSubDir As System.IO.DirectoryInfo() = _
            objDirectory.GetDirectories

        For Each objSub As System.IO.DirectoryInfo In objSubDir

            CollectFiles(strExtentions, _
                objSub.FullName, False)

            'Count the folders so the form can show how many
            'have been searched.

            DirectoryCount += 1

        Next

        For Each objFound As System.IO.FileInfo In objFile

            For i = 0 To strExtentions.Length - 1

                'Write all of the files that have the extension passed in.

                If LCase(objFound.Extension.ToString()) = _
                    LCase(strExtentions(i)) Then

                    Dim strTemp As New Object

                    strTemp = objFound.FullName

                    Matches.Add(strTemp)

                    Exit For

                End If

            Next

        Next

        If processEvents Then

            System.Windows.Forms.Application.DoEvents()

        End If

        Return colFiles

    End Function

End Class
