Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region " Automatic case changer code "

    ''' <summary>
    ''' Returns the number of file rows processed, counting failed renames too. It returns 0 when
    ''' nothing is selected. Rows whose type column does not match are skipped and not counted.
    ''' </summary>
    Private Function ChangeCaseOfSelectedFiles( _
        ByVal strCaseType As String _
        ) As Integer

        'if no file is selected, then warn
        'and get out
        If GetFileListView().SelectedItems.Count = 0 Then
            ' Exit Function leaves the Integer result at its default of 0, before the cursor or
            ' status bar is changed, so nothing needs restoring.
            MsgBox(ResourceStringReader.ResolveString(39337387))
            Exit Function

        End If

        'local variable used in holding 
        'processed file name
        Dim strNewName As String = String.Empty

        'number of processed files
        Dim intCounter As Integer

        intCounter = 0

        GetStatusBar().Text = ResourceStringReader.ResolveString(39337526)

        'change the cursor to the working cursor (wait cursor)
        Me.Cursor = Cursors.WaitCursor

        ' Lets the status text and wait cursor paint before the loop keeps the UI thread busy.
        Application.DoEvents()

        Dim intSuccessfulFileRenames As Integer = 0

        'change selected files
        For Each lvItem As Object In GetFileListView().SelectedItems

            'if the item is a file (not a directory)
            'then change file name
            If lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then

                'select case depending on strCaseType
                Select Case strCaseType

                    Case ResourceStringReader.ResolveString(39329711)
                        Dim strCurrentFilePath As String = lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
                        Dim strCurrentDirectoryPath As String = FileHelpers.GetParentFolder(lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        Dim strCurrentFileName As String = lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text

                        'Convert the file name to ProperCase
                        strNewName = StrConv(strCurrentFileName, VbStrConv.ProperCase)

                        'Convert the Extension to Lowercase
                        strNewName = Microsoft.VisualBasic.Left(strNewName, strNewName.Length - Len(Mid(Path.GetExtension(strNewName), 2))) & LCase(Mid(Path.GetExtension(strNewName), 2))

                        'make error corrections
                        Try

                            ' The FileInfo is built inside the Try, so a malformed path in the
                            ' column is reported in the row's status like a failed move.
                            Dim objFileInfo As New FileInfo(lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

                            'rename the old file name to new file name
                            objFileInfo.MoveTo(strCurrentDirectoryPath & ResourceStringReader.ResolveString(39322866) & strNewName)

                            'update statistics
                            intSuccessfulFileRenames += 1

                            'rename item
                            UpdateLogFile(strCurrentDirectoryPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewName), strCurrentFilePath, lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)

                            'update information columns
                            lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = strNewName
                            lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = strCurrentDirectoryPath & ResourceStringReader.ResolveString(39322866) & strNewName
                            lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339361)

                            booFileListDirtyFlag = True

                        Catch ex As Exception

                            lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339374) & ex.Message.ToString()
                            ' CallByName resolves the member by name at run time. An exception it
                            ' throws is raised from the Catch block, so this Try does not catch
                            ' it.
                            CallByName(lvItem, ResourceStringReader.ResolveString(39339388), CallType.Set, ex.Message.ToString())

                        End Try

                End Select

                'flag dirt to update title text
                booFileListDirtyFlag = True

                ' Counted whether or not the rename succeeded. intSuccessfulFileRenames holds only
                ' the successes.
                intCounter = intCounter + 1

            End If

            'give control to Windows
            Application.DoEvents()

        Next lvItem

        'this is quicker than updating each time a file is added
        If booFileListDirtyFlag Then
            'update group text and status message
            SetListviewItemAfterFileAction(intSuccessfulFileRenames)
        End If

        Try

            ' If the selection is empty by now, indexing item 0 throws and the box is cleared
            ' instead.
            GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text

        Catch ex As Exception

            GetTextBox35().Text = String.Empty

        End Try


        'change the cursor exiting the function
        GetStatusBar().Text = String.Empty

        Me.Cursor = Cursors.Arrow

        Application.DoEvents()

        Return intCounter

    End Function

#End Region

#Region " Automatic Prefix, Suffix and Append "

    ''' <summary>
    ''' adds a numbered prefix/suffix to the selected file names
    ''' </summary>
    ''' <param name="strDigitMask"></param>
    ''' <param name="intNumberStep"></param>
    ''' <param name="booAdd"></param>
    ''' <param name="strSeparator"></param>
    ''' <param name="strReplacementName"></param>
    Private Sub RenameSelectedFilesWithNumbering(ByVal strDigitMask As String, ByVal intNumberStep As Integer, ByVal booAdd As Boolean, ByVal strSeparator As String, ByVal strReplacementName As String)
        'Automatically pads a suffix/prefix to the existing filename
        'strDigitMask is the pattern whose "0" characters set the number of digits
        'intNumberStep is the step added to the counter for each file, 0 means 1
        'booAdd is a boolen variable, if you want to pad as a suffix it is set as true, else it is false.
        'strSeparator is the text placed between the number and the name
        'strReplacementName, if given, replaces the original name of all the selected files

        'if no item is selected then get out
        If GetFileListView().SelectedItems.Count = 0 Then
            ' Leaves before the cursor or status bar is touched, so there is nothing to restore.
            MsgBox(ResourceStringReader.ResolveString(39334294))
            Exit Sub
        End If

        Dim strNewName As String = String.Empty
        Dim strPadding As String = String.Empty
        ' Starts at 0 on every call, so numbering restarts each time. The first file gets the step
        ' value, not 0.
        Dim intTempCounter As Integer = 0

        'display status message
        GetStatusBar().Text = ResourceStringReader.ResolveString(39337526)

        'change the cursor to the working cursor (wait cursor)
        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()

        'automatically pads the selected filename with the numerals
        Dim intSuccessfulFileRenames As Integer = 0

        Dim lvItem As Object
        ' strPadF becomes the String.Format pattern applied to the counter. It is an opening
        ' piece, then one piece for each "0" (code 48) in strDigitMask, then a closing piece. Other
        ' characters add nothing, so "0x00" yields three pieces and an empty strDigitMask yields
        ' none.
        Dim strPadF As String = ResourceStringReader.ResolveString(39338120)

        For intIndex As Integer = 1 To Len(strDigitMask)
            If Asc(Mid(strDigitMask, intIndex, 1)) = 48 Then
                strPadF &= ResourceStringReader.ResolveString(39323279)
            End If
        Next

        strPadF &= ResourceStringReader.ResolveString(39337867)

        'change selected files
        For Each lvItem In GetFileListView().SelectedItems

            'if the item is a file (not a directory)
            'then change file name
            If lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then

                Dim strCurrentFilePath As String = lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
                Dim strCurrentDirectoryPath As String = FileHelpers.GetParentFolder(lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                Dim strCurrentFileName As String = lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text

                ' Only file rows advance the counter. With a step of 5 the files get 5, 10, 15 and
                ' so on; with 0 they get 1, 2, 3.
                If intNumberStep = 0 Then
                    intTempCounter = intTempCounter + 1
                Else
                    intTempCounter = intTempCounter + intNumberStep
                End If

                strPadding = String.Format(strPadF, intTempCounter)
                'Get the extension of the filename
                Dim strPortion As String = String.Empty

                Dim intCount As Integer = 0
                Dim strHolder As String = String.Empty

                ' Scans the name from its last character back to the separator. When the separator
                ' is found, strHolder is replaced by the separator and the text after it, and
                ' intCount is left on the separator's position. For a 10-character name with the
                ' separator at position 6, strHolder gets the separator and the last 4 characters
                ' and intCount is 6.
                intCount = Len(strCurrentFileName)

                ' Characters collected before the separator is reached are thrown away when it is
                ' found. If it is never found, the name has no extension: strHolder is emptied and
                ' intCount set just past the name's end.
                While intCount >= 1
                    strHolder = strHolder & Mid(strCurrentFileName, intCount, 1)
                    If Mid(strCurrentFileName, intCount, 1) = ResourceStringReader.ResolveString(39322432) Then
                        strHolder = ResourceStringReader.ResolveString(39322432) & Microsoft.VisualBasic.Right(strCurrentFileName, (Len(strCurrentFileName) - intCount))
                        Exit While
                    End If
                    intCount = intCount - 1

                End While
                If intCount = 0 Then strHolder = String.Empty : intCount = Len(strCurrentFileName) + 1

                'Find the suffix or prefix
                If booAdd Then

                    If Len(strReplacementName) > 0 Then
                        ' The new text replaces the original name. Only the part after the
                        ' separator is kept.
                        strNewName = strReplacementName & strSeparator & strPadding & strHolder
                    Else
                        ' Left with intCount - 1 keeps the name up to, but not including, the
                        ' separator. In the example above that is the first 5 characters.
                        strNewName = Microsoft.VisualBasic.Left(strCurrentFileName, intCount - 1) & strSeparator & strPadding & strHolder
                    End If

                Else

                    If Len(strReplacementName) > 0 Then
                        strNewName = strPadding & strSeparator & strReplacementName & strHolder
                    Else
                        ' The whole current name follows the padding, so the extension stays as it
                        ' was without being split off.
                        strNewName = strPadding & strSeparator & strCurrentFileName
                    End If

                End If

                'make error corrections
                Try

                    ' Built inside the Try so that path errors are reported per row.
                    Dim objFileInfo As New FileInfo(lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

                    'rename the old file name to new file name
                    objFileInfo.MoveTo(strCurrentDirectoryPath & ResourceStringReader.ResolveString(39322866) & strNewName)

                    'update statistics
                    intSuccessfulFileRenames += 1

                    'rename item
                    UpdateLogFile(strCurrentDirectoryPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewName), strCurrentFilePath, lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)

                    'update information columns
                    lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = strNewName
                    lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = strCurrentDirectoryPath & ResourceStringReader.ResolveString(39322866) & strNewName
                    lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39338225)

                    'flag dirt to update title text
                    booFileListDirtyFlag = True

                Catch ex As Exception

                    lvItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339374) & ex.Message.ToString()
                    CallByName(lvItem, ResourceStringReader.ResolveString(39339388), CallType.Set, ex.Message.ToString())

                End Try

            End If

            Application.DoEvents()

        Next 'Next Item

        'this is quicker than updating each time a file is added
        If booFileListDirtyFlag Then

            ' Receives only this call's successful renames, not the number of rows processed.
            SetListviewItemAfterFileAction(intSuccessfulFileRenames)

        End If

        Try
            GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
        Catch ex As Exception
            GetTextBox35().Text = String.Empty
        End Try


        'change the cursor exiting the function
        GetStatusBar().Text = String.Empty

        Me.Cursor = Cursors.Arrow

        Application.DoEvents()

    End Sub

#End Region

End Class
