Option Strict Off
Option Explicit On
Partial Module modMain
'Close all var editor pages
Public Sub Close_All_Vars()
    ' Two passes: the first closes pages, the second compacts vareditorinfo so the open entries
    ' keep their order and fill indexes 0 to gvarEditorPage - 1.
    Dim vari As Integer
    Dim varj As Integer
    If gvarEditorPage <> 0 Then
        varj = 0
        ' varj counts the pages still open before vari and is passed to Close_One_Var along with
        ' the original index.
        For vari = 0 To gvarEditorPage - 1
            Close_One_Var(vari, varj)
            If vareditorinfo(vari).disposed = False Then
                varj = varj + 1
            End If
        Next vari

        'save all non-closed vars
        varj = 0
        For vari = 0 To gvarEditorPage - 1
            If vareditorinfo(vari).disposed = False Then
                ' Copying down cannot overwrite an unread entry because varj never exceeds vari.
                vareditorinfo(varj) = vareditorinfo(vari)
                varj = varj + 1
            End If
        Next vari

        ' If every page closed, this is 0 and the ReDim leaves an empty array with upper bound -1.
        gvarEditorPage = varj
        ' Editor indexes have shifted, so the saved find position is dropped and the next find
        ' starts afresh.
        gFindSi = -1
        gLastChangedEditorSi = -1
        gFindNew = True
        'RedimPreserve vareditor_info
        ReDim Preserve vareditorinfo(gvarEditorPage - 1)
        ' Mono leaves hidden a page kept open that moves into a closed page's place.
        If gvarEditorPage <> 0 Then dradetix2frm.tabVarEditor.SelectedTab.Show()
    End If
End Sub

''' <summary>
''' Closes project editors: first the "Project Grobs" tab, then each editor whose path matches a
''' project variable, grob or support grob. Editors with updated set stay open unless cflag is True.
''' Project lists are 1-based and paths compare case-insensitively.
''' </summary>
Public Sub CloseAllPrjVars(ByVal cflag As Boolean)
    Dim i As Integer = 0
    Dim index As Integer = 0

    If gvarEditorPage = 0 Then Exit Sub

    For index = 0 To gvarEditorPage - 1
        ' Leave right after a close, because the loop bound was read once when the loop began.
        If dradetix2frm.tabVarEditor.TabPages(index).Text = "Project Grobs" Then
            Close_Var(True, index)
            Exit For
        End If
    Next

    If gvarEditorPage = 0 Then Exit Sub
    'close all project variable editor pages that are not updated
    'if all princs is successful, we'll reopen them all again
    If num_var_var <> 0 Then
        For i = 1 To num_var_var 'process just the main princs first
            'search through editors to find it
            For index = 0 To gvarEditorPage - 1
                ' Only the first editor open on a given path is considered.
                If UCase(vareditorinfo(index).filePath) = UCase(var_path_var(i) & IO.Path.DirectorySeparatorChar & var_name_var(i)) Then
                    'see if we should really close it or not--if not updated, then close
                    'gotta close it if the variable information updates (from if updated changed between opened variables list and graphics integration check
                    If vareditorinfo(index).updated = False Or cflag = True Then Close_Var(True, index)
                    Exit For
                End If
            Next index
            ' Stop once no editor pages remain.
            If gvarEditorPage = 0 Then Exit For
        Next
    End If

    If gvarEditorPage = 0 Then Exit Sub
    If num_var_grob <> 0 Then
        For i = 1 To num_var_grob 'process just the main princs first
            'search through editors to find them
            For index = 0 To gvarEditorPage - 1
                If UCase(vareditorinfo(index).filePath) = UCase(var_path_grob(i) & IO.Path.DirectorySeparatorChar & var_name_grob(i)) Then
                    'see if we should really close it or not--if not updated, then close
                    'gotta close it if the variable information updates (from if updated changed between opened variables list and graphics integration check
                    If vareditorinfo(index).updated = False Or cflag = True Then Close_Var(True, index)
                    Exit For
                End If
            Next index
            If gvarEditorPage = 0 Then Exit For
        Next
    End If


    If gvarEditorPage = 0 Then Exit Sub
    If num_var_grob_ref <> 0 Then
        For i = 1 To num_var_grob_ref 'process just the main princs first
            'search through editors to find them
            For index = 0 To gvarEditorPage - 1
                If UCase(vareditorinfo(index).filePath) = UCase(var_path_grob_support(i) & IO.Path.DirectorySeparatorChar & var_name_grob_support(i)) Then
                    'see if we should really close it or not--if not updated, then close
                    'gotta close it if the variable information updates (from if updated changed between opened variables list and graphics integration check
                    If vareditorinfo(index).updated = False Or cflag = True Then Close_Var(True, index)
                    Exit For
                End If
            Next index
            If gvarEditorPage = 0 Then Exit For
        Next
    End If
End Sub

Public Function Save_All_Vars() As Boolean
    'save all var editor pages that don't represent a new un-saved file
    'return false if variable not saved, true if it was
    Dim vari As Integer
    ' A failed save does not stop the others. The result is False if any save failed.
    Save_All_Vars = True
    If gvarEditorPage <> 0 Then
        For vari = 0 To gvarEditorPage - 1
            If vareditorinfo(vari).updated = True Then
                ' Save_Var takes no index, so this page is selected first.
                dradetix2frm.tabVarEditor.SelectedIndex = vari
                If Save_Var(False) = False Then
                    Save_All_Vars = False
                End If
            End If
        Next vari
    End If
End Function

''' <summary>
''' The result matches gFindScope: 1 current variable, 2 all opened variables, 3 otherwise. findText
''' has no case for 3.
''' </summary>
Public Function Check_Find_Radio_Buttons()
    If dradetix2Findfrm.radioButtonCurrentVar.Checked = True Then
        Check_Find_Radio_Buttons = 1
    ElseIf dradetix2Findfrm.radioButtonOpenedVars.Checked Then
        Check_Find_Radio_Buttons = 2
    Else
        Check_Find_Radio_Buttons = 3
    End If
End Function

'search the current variable
'start at beginning of variable
'end at end of variable
'start at end and search backward if reverse checked
Public Sub findText()
    'search the current variable--or possibly others some day
    'move to the variable editor containing the next possible find if we have to
    'force users to think through what they want to search for to avoid a lot of hard exit problems
    Dim tempedit As System.Windows.Forms.RichTextBox
    Dim findLast As Boolean
    Dim b_search As Boolean
    Dim i As Integer
    If dradetix2Findfrm.txtBoxFindText.Text <> "" Then
        'find the item we need to edit
        Select Case gFindScope
            ' Search_Current_Var returns True only after wrapping with no match. So this loop runs
            ' at most two searches.
            Case 1
                'search to the end of variable

                'NOT GROBS OR LIBMBERS ALLOWED HERE

                b_search = True
                While b_search
                    b_search = Search_Current_Var(dradetix2Findfrm.txtBoxFindText.Text)
                End While
            Case 2
                'NOT GROBS OR LIBMBERS ALLOWED HERE
                If gvarEditorPage <> 0 Then
                    ' gFindNew marks the start of a pass, so move to the next non-grob editor
                    ' after gFindSi. A gFindSi of -1 starts at the first page.
                    If gFindNew Then
                        'first find the selected front block or the variable to search

                        'look for the current variable
                        findLast = True
                        'look for a variable with a higher index
                        For i = gFindSi + 1 To gvarEditorPage - 1
                            If vareditorinfo(i).isGrob = False Then
                                'found a variable, quit looking
                                gFindSi = i
                                findLast = False
                                Exit For
                            End If
                        Next i

                        ' No text editor is left, so reset to let the next find begin again at the
                        ' first page.
                        If findLast Then
                            'we started with the last front block or variable editor page
                            gFindSi = -1
                            MsgBox("Find reached the starting point of the search of all variables!", MsgBoxStyle.Exclamation, "Find")
                            Exit Select
                        Else
                            dradetix2frm.tabVarEditor.SelectedIndex = gFindSi
                            tempedit = CType(dradetix2frm.tabVarEditor.TabPages(gFindSi).Controls(0), Windows.Forms.RichTextBox)
                            tempedit.Focus()
                        End If
                    End If
                    'search to the end of variable
                    While Search_Current_Var(dradetix2Findfrm.txtBoxFindText.Text)
                    End While

                    ' This editor has been searched all the way round, so the next find moves to
                    ' the next editor. An empty editor leaves gFindEnd False, but gFindNew is
                    ' still True, so it is skipped as well.
                    If gFindEnd Then
                        gFindNew = True
                    End If
                End If
        End Select
    End If
End Sub

''' <summary>
''' Finds the next match in the selected editor. Returns True only when nothing was found and the
''' position was wrapped, so the caller should search again. gFindEnd is set when the search meets
''' its first match again or finds nothing after a full wrap.
''' </summary>
Public Function Search_Current_Var(ByVal searchtext As String) As Boolean
    'editor in progress
    'cursor may have moved to a different place if user clicked there
    'to initiate a search
    Dim cp_editor As Integer
    Dim istop As Integer
    Dim istart As Integer
    Dim index As Integer

    cp_editor = dradetix2frm.tabVarEditor.SelectedIndex
    Search_Current_Var = False
    gFindEnd = False
    If cp_editor <> -1 Then
        Dim tempBox As Windows.Forms.RichTextBox = CType(dradetix2frm.tabVarEditor.TabPages(cp_editor).Controls(0), Windows.Forms.RichTextBox)
        If tempBox.Text.Length > 0 Then
            If gFindNew Then
                ' A new search starts from the caret, which the user may have moved.
                vareditorinfo(cp_editor).searchIndx = tempBox.SelectionStart
            End If

            If (gFindOptions And Windows.Forms.RichTextBoxFinds.Reverse) = Windows.Forms.RichTextBoxFinds.Reverse Then
                ' Reverse searches from 0 up to searchIndx. Forward searches from searchIndx to
                ' the end, because a stop of -1 means the end of the text.
                istart = 0 : istop = vareditorinfo(cp_editor).searchIndx
            Else
                istart = vareditorinfo(cp_editor).searchIndx : istop = -1
            End If
            index = tempBox.Find(searchtext, istart, istop, gFindOptions)
            If index <> -1 Then tempBox.Select(index, searchtext.Length)

            If index <> -1 Then
                If gFindNew Then
                    ' Remember the first hit. Meeting it again means every match has been visited.
                    gFindFirstIndx = index
                    gFindNew = False
                ElseIf gFindFirstIndx = index Then
                    If gFindScope = 1 Then
                        MsgBox("Find reached the starting point of the search of variable!", MsgBoxStyle.Exclamation, "Find")
                    End If
                    gFindEnd = True
                    Search_Current_Var = False
                    gFindNew = True
                    tempBox.SelectionStart = gFindFirstIndx
                    tempBox.SelectionLength = 0
                    Exit Function
                End If

                'found text here--set up for the next variable search history object
                If (gFindOptions And Windows.Forms.RichTextBoxFinds.Reverse) = Windows.Forms.RichTextBoxFinds.Reverse Then
                    ' The stop is exclusive, so a match that ends where this one begins still fits.
                    vareditorinfo(cp_editor).searchIndx = index
                Else
                    ' "abc" found at 10 gives a next start of 13, so the same match is not found
                    ' twice.
                    vareditorinfo(cp_editor).searchIndx = index + searchtext.Length
                End If

            Else

                If (gFindOptions And Windows.Forms.RichTextBoxFinds.Reverse) = Windows.Forms.RichTextBoxFinds.Reverse Then
                    ' A reverse search that already covered the whole text stops here. Otherwise
                    ' it restarts from the end.
                    If vareditorinfo(cp_editor).searchIndx >= tempBox.Text.Length Then
                        If gFindScope = 1 Then
                            MsgBox("Find reached the starting point of the search of variable!", MsgBoxStyle.Exclamation, "Find")
                        End If
                        gFindEnd = True
                    Else
                        vareditorinfo(cp_editor).searchIndx = tempBox.Text.Length
                        tempBox.SelectionStart = tempBox.Text.Length
                        tempBox.SelectionLength = 0
                        Search_Current_Var = True
                    End If
                Else
                    ' A forward search that started at 0 stops here. Otherwise it restarts from 0.
                    If vareditorinfo(cp_editor).searchIndx = 0 Then
                        If gFindScope = 1 Then
                            MsgBox("Find reached the starting point of the search of variable!", MsgBoxStyle.Exclamation, "Find")
                        End If
                        gFindEnd = True
                    Else
                        vareditorinfo(cp_editor).searchIndx = 0
                        tempBox.SelectionStart = 0
                        tempBox.SelectionLength = 0
                        Search_Current_Var = True
                    End If
                End If
            End If
        End If
    End If
End Function

Public Sub find()
    'set default find location to current tab if no tab has yet to be selected--and user selects find before selecting a win.
    '   otherwise, this is automatically handled--and user must make a change to change their find scope
    'find option always starts at top of variable unless the text search is changed
    Dim cp_editor As Integer
    ' Grob editors are not searchable, so no dialog is shown for them. Each opening resets the
    ' search to begin at the caret of the first text editor found.
    cp_editor = dradetix2frm.tabVarEditor.SelectedIndex
    If cp_editor <> -1 Then
        If vareditorinfo(cp_editor).isGrob Then
        Else
            If dradetix2Findfrm.radioButtonCurrentVar.Checked = False And _
            dradetix2Findfrm.radioButtonOpenedVars.Checked = False Then
                dradetix2Findfrm.radioButtonCurrentVar.Checked = True
                gFindScope = 1
            End If
            gFindNew = True
            gFindSi = -1
            dradetix2Findfrm.ShowDialog()
        End If
    End If
End Sub
#Const Versione = "Lite"
#If (Versione = "Lite") Then

''' <summary>
''' Versione is set to "Lite" just above, so this block is always compiled. The file is read with
''' line breaks dropped. "GROB" is looked for at the start, or at character 20 (1-based) when the
''' file begins with "%%HP: T(". That assumes the header line is 19 characters. After a read error
''' the result stays False.
''' </summary>
Public Function CheckIfGrob(ByVal FileName As Object) As Boolean

    Dim buf As String
    CheckIfGrob = False
    Try
        ' File number 1 is shared with Save_GrobData. Finally closes it on every path.
        FileOpen(1, FileName, OpenMode.Input)
        Do While Not EOF(1)
            buf += LineInput(1)
        Loop
    Catch
        MsgBox("Error opening User-RPL variable!", MsgBoxStyle.Exclamation, "Open Variable")
    Finally
        FileClose(1)
    End Try

    If Mid(buf, 1, 8) = "%%HP: T(" Then
        If Mid(buf, 20, 4) = "GROB" Then _
            CheckIfGrob = True
    Else
        If Mid(buf, 1, 4) = "GROB" Then _
            CheckIfGrob = True
    End If
End Function

Public Sub SaveGrob()

    'If graphics selection is empty, allow the user to save a 131x80 grob

    ' Variable Section

    Dim addflag As Boolean = False
    Dim projectUpdateFlag As Boolean = False
    Dim filename As String = ""
    Dim first As Object
    Dim last As Object
    Dim namePosition As Object
    Dim answer As Object

    ' End Variable Section

    On Error GoTo Error_Handler

    ' A pickx0 of 0 means no region is picked. The default region is 1..131 by 1..80. addflag puts
    ' pickx0 back to 0 afterwards so it is not kept as a selection.
    If pickx0 = 0 Then
        answer = MessageBox.Show("No region selected!" & vbCrLf & "Save as 131X80 GROB?", "Save GROB", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)

        If answer = System.Windows.Forms.DialogResult.No Then Exit Sub
        pickx0 = 1 : picky0 = 1 : pickx1 = GRID_X_CELL : picky1 = GRID_Y_CELL
        addflag = True
    End If

    ' Str puts a space before a non-negative number, and Mid drops it: 7 gives "grobdesign7".
    filename = "grobdesign" & Mid(Str(grob_design_file_num), 2, Len(Str(grob_design_file_num)))

    'Prompt user to save file name and directory
    With dradetix2frm.SaveFileDialogHP4XVar
        .FileName = filename
        .Filter = "User-RPL Variables (*)|*"
        .Title = "Save GROB Variable"
    End With

    If (dradetix2frm.SaveFileDialogHP4XVar.ShowDialog() = System.Windows.Forms.DialogResult.OK And dradetix2frm.SaveFileDialogHP4XVar.FileName.Length > 0) Then
        first = dradetix2frm.SaveFileDialogHP4XVar.FileName
        Save_GrobData(first)

        'then get the prefix for the cfg file
        last = first.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
        ' last turns the 0-based index of the final backslash into the 1-based start of the name.
        ' For "C:\a\grobdesign7" the backslash at 4 gives 6, and Mid yields "grobdesign7". Keeping
        ' the default name advances the counter so the next default differs.
        If (Mid(first, last, (Len(first) - last + 1)) = filename) Then
            grob_design_file_num = grob_design_file_num + 1
            projectUpdated = True
            SaveProjectDisplayStatus()
        End If

        ' A match in the main grob list skips the support list.
        If num_var_grob <> 0 Then

            For j As Object = 1 To num_var_grob
                If (UCase(first) = UCase(var_path_grob(j) & IO.Path.DirectorySeparatorChar & var_name_grob(j))) Then
                    projectUpdated = True
                    var_edited_date_grob(j) = Date.Now
                    SaveProjectDisplayStatus()
                    SetUpProjectViewNodes()
                    projectUpdateFlag = True
                    Exit For
                End If
            Next

        End If

        If projectUpdateFlag = False Then
            If num_var_grob_ref <> 0 Then

                For j As Object = 1 To num_var_grob_ref
                    If (UCase(first) = UCase(var_path_grob_support(j) & IO.Path.DirectorySeparatorChar & var_name_grob_support(j))) Then
                        projectUpdated = True
                        var_edited_date_grob_support(j) = Date.Now
                        SaveProjectDisplayStatus()
                        SetUpProjectViewNodes()
                        projectUpdateFlag = True
                        Exit For
                    End If
                Next

            End If
        End If

        If projectUpdateFlag = False Then
            namePosition = projectName
            If namePosition = "" Then _
            namePosition = "New"
            answer = MessageBox.Show("Add file to project '" & namePosition & "'? ", "Save GROB", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)
            If answer = System.Windows.Forms.DialogResult.Yes Then
                'we need to add file to project here
                last = first.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                'add filename to list of project files and compute name position for addition to current file list
                filename = Mid(first, last, (Len(first) - last + 1))
                ' last - 2 drops the backslash: "C:\a\grobdesign7" gives "C:\a".
                namePosition = Mid(first, 1, last - 2)
                Add_Var(namePosition, filename)
            End If
        End If
        ' Reopen project editors so they show the saved file. Editors with updated set stay open
        ' because cflag is False.
        CloseAllPrjVars(False)
        OpenAllProjectVariables()
    End If

    'reset the picked flag
    If addflag Then
        pickx0 = 0
    End If
    Exit Sub

Error_Handler:
    MsgBox("Error in grob save operation!", MsgBoxStyle.Exclamation, "Save GROB Variable")
    If addflag Then pickx0 = 0
    Exit Sub

End Sub

''' <summary>
''' Writes the header and grob text to FileName. If any pixel in the picked region is not black, it
''' also writes the region's colours to FileName + ".pxc".
''' </summary>
Public Sub Save_GrobData(ByVal FileName As Object)
    Dim i As Integer
    Dim j As Integer
    Dim hstring As String
    Dim rgbflag As Boolean
    'write the file
    Try
        FileOpen(1, FileName, OpenMode.Output)
        hstring = GetGrobStr(False)
        Print(1, hp_header0)
        Print(1, hstring)
    Catch
        MsgBox("Error saving User-RPL variable!", MsgBoxStyle.Exclamation, "Save GROB Variable")
        ' SaveGrob's error handler stops the save there.
        Throw
    Finally
        FileClose(1)
    End Try

    'write the color file
    'check for rgb values
    rgbflag = False
    ' The scan stops at the first pixel with non-zero R, G or B. Alpha is ignored.
    For i = pickx0 To pickx1
        For j = picky0 To picky1
            If (grob_colors(i, j).R <> 0) Or (grob_colors(i, j).G <> 0) Or (grob_colors(i, j).B <> 0) Then
                rgbflag = True
                Exit For
            End If
        Next
        If rgbflag = True Then Exit For
    Next

    'remove color file if it exists--no color data in the picked area now!
    Try
        ' Delete first so an older colour file never outlives a save. This holds even when the
        ' Lite check below returns before writing.
        IO.File.Delete(FileName + ".pxc")
    Catch
    End Try

    If rgbflag = True Then
        'pc edition does not allow you to save to color file
        If isLiteEdition(True, "Lite Edition will save this grob, but not its color information.") Then
            Exit Sub
        End If
        Try
            FileOpen(1, FileName + ".pxc", OpenMode.Output)
            ' Layout: width, height, then one ARGB value per pixel, column by column (x outer, y
            ' inner). A 131 by 80 region gives 131, 80 and 10480 values.
            Write(1, pickx1 - pickx0 + 1)
            Write(1, picky1 - picky0 + 1)
            For i = pickx0 To pickx1
                For j = picky0 To picky1
                    Write(1, grob_colors(i, j).ToArgb)
                Next
            Next
        Catch
            MsgBox("Error saving GROB color information!", MsgBoxStyle.Exclamation, "Save GROB Variable")

        Finally
            FileClose(1)
        End Try

    End If

End Sub
#End If
End Module
