' Fills the main form's list view with folder files, project files or calculator variables that
' were changed, and handles saving, editor layout and shutdown for the variable editor pages. Much
' of the code reads the shared vareditorinfo array, whose slots 0 to gvarEditorPage - 1 line up
' with the tab pages of tabVarEditor, and whose fromCalc and updated flags decide what is listed,
' warned about or persisted. LastSaveDradetix2 is the exit sequence: it checks calculator edits,
' saves variables and the project, closes project variables and then calls SaveApplicationInfo.
' That last routine writes three files under the user's documents folder, where the order of the
' Write calls is the file layout.
Imports System.IO

Partial Module modMain


    ''' <summary>
    ''' Rebuilds the list view from scratch for the current viewMode; for the two folder views the
    ''' files come from the folder named by the selected tree node's path.
    ''' </summary>
    Public Sub Display_File_Or_Project_View(ByVal selNode As System.Windows.Forms.TreeNode)
        'Display files or project in the list view on the right
        Dim noError As Boolean
        Dim oneOrMore As Boolean
        Dim files() As String
        Dim fs As String
        Dim sp As String
        Dim xpos As Object
        noError = True
        'Open the list view
        '--------------------
        dradetix2frm.listViewDRADETIX2.Enabled = True
        dradetix2frm.listViewDRADETIX2.Visible = True
        dradetix2frm.listViewDRADETIX2.Clear()
        ' The cursor is reset and EndUpdate is called after both Select blocks, so every view mode
        ' passes through the same cleanup.
        dradetix2frm.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'display all files (in project folder) in the list view
        '----------------------
        dradetix2frm.listViewDRADETIX2.BeginUpdate()
        'For file view, display all files
        '--------------------------
        Try
            Select Case viewMode
                Case DOWNLOAD_FILE_VIEW
                    ' Doubled directory separators in the node's FullPath are collapsed to one
                    ' before the lookup; if GetFiles throws (missing or unreadable folder),
                    ' noError goes False and the list stays empty.
                    files = Directory.GetFiles(selNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar))
                Case DOWNLOAD_PROJECT_VIEW
                    ' Project view lists only files matching *.hp2 in the node's folder.
                    files = Directory.GetFiles(selNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar), "*.hp2")
            End Select
        Catch
            noError = False
        End Try
        Select Case viewMode
            Case DOWNLOAD_FILE_VIEW, DOWNLOAD_PROJECT_VIEW
                ' files is only assigned for these two views, so it is only read here.
                If noError Then
                    ' An empty folder gives a zero-length array and adds no items, leaving a blank
                    ' list view with no message.
                    If files.Length <> 0 Then
                        For Each fs In files
                            'strip path away
                            '------------------
                            xpos = fs.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                            ' LastIndexOf is zero-based and Mid is one-based, so adding 2 lands
                            ' just past the last separator; for "C:\a\b.hp" the index is 4, xpos
                            ' is 6, and Mid(fs, 6, 4) gives "b.hp". With no separator, the index
                            ' is -1, xpos is 1 and the whole string is kept.
                            sp = Mid(fs, xpos, Len(fs) - xpos + 1)
                            Dim lstView As System.Windows.Forms.ListViewItem
                            lstView = New System.Windows.Forms.ListViewItem
                            lstView.Text = sp
                            'determine icon
                            ' ( for the file view)
                            '-------------------
                            Select Case viewMode
                                Case DOWNLOAD_FILE_VIEW
                                    lstView.ImageIndex = 3
                                Case DOWNLOAD_PROJECT_VIEW
                                    ' The icon depends on the result of
                                    ' CheckIfNeedToDownloadProject for the full path: 14 when it
                                    ' returns True, 8 otherwise.
                                    If CheckIfNeedToDownloadProject(fs) Then
                                        'hp4x file is in the project
                                        lstView.ImageIndex = 14
                                    Else
                                        'hp4x file is not in the project
                                        lstView.ImageIndex = 8
                                    End If
                            End Select
                            dradetix2frm.listViewDRADETIX2.Items.Add(lstView)
                        Next
                    End If
                End If
            ' Lists only editor pages that came from the calculator and have been edited since
            ' they were loaded.
            Case DOWNLOAD_FILE_FROM_CALC_VIEW '--------------------------------------------------------------
                'recently changed files
                '--------------------------------------------------------------
                'Detect changed calc files
                '-------------------------------------
                If gvarEditorPage <> 0 Then
                    oneOrMore = False
                    For hp_indx As Integer = 0 To gvarEditorPage - 1 Step 1
                        ' Both flags must be set; `And` evaluates both sides, which is harmless
                        ' here because they are plain fields.
                        If vareditorinfo(hp_indx).fromCalc And vareditorinfo(hp_indx).updated Then
                            Dim lstView As System.Windows.Forms.ListViewItem
                            lstView = New System.Windows.Forms.ListViewItem
                            fs = vareditorinfo(hp_indx).filePath
                            xpos = fs.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
                            sp = Mid(fs, xpos, Len(fs) - xpos + 1)
                            ' Strips a trailing ".hp" first, and ".txt" only if ".hp" did not
                            ' match; "x.hp" becomes "x", "y.txt" becomes "y", and names shorter
                            ' than 3 characters are kept as they are.
                            If Len(sp) >= 3 Then
                                If Mid(sp, Len(sp) - 2, 3) = ".hp" Then
                                    sp = Mid(sp, 1, Len(sp) - 3)
                                Else
                                    If Len(sp) >= 4 Then
                                        If Mid(sp, Len(sp) - 3, 4) = ".txt" Then
                                            sp = Mid(sp, 1, Len(sp) - 4)
                                        End If
                                    End If
                                End If
                            End If
                            ' When gvarEditorPage is 0 this line is never reached and oneOrMore
                            ' keeps its default False, so the empty message is shown below.
                            oneOrMore = True
                            lstView.Text = sp
                            lstView.ImageIndex = 9
                            dradetix2frm.listViewDRADETIX2.Items.Add(lstView)
                        End If
                    Next
                End If
        End Select
        dradetix2frm.Cursor = System.Windows.Forms.Cursors.Default
        dradetix2frm.listViewDRADETIX2.EndUpdate()
        ' Only the calculator view swaps the list for a text label when nothing qualifies; the
        ' folder views never touch lblListView here.
        If viewMode = DOWNLOAD_FILE_FROM_CALC_VIEW Then
            If Not oneOrMore Then
                dradetix2frm.listViewDRADETIX2.Enabled = False
                dradetix2frm.listViewDRADETIX2.Visible = False
                dradetix2frm.lblListView.Text = "There is no modified file uploaded from the calculator."
                dradetix2frm.lblListView.Enabled = True
                dradetix2frm.lblListView.Visible = True
            Else
                dradetix2frm.lblListView.Text = ""
                dradetix2frm.lblListView.Enabled = False
                dradetix2frm.lblListView.Visible = False
                dradetix2frm.listViewDRADETIX2.Enabled = True
                dradetix2frm.listViewDRADETIX2.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies a calculator variable file as plain text to toPath plus the variable name with its
    ''' ".hp" or ".txt" suffix removed. toPath is joined by plain concatenation, so it must already
    ''' end with a separator.
    ''' </summary>
    Public Sub Save_Var_From_Calc(ByVal sourceFilePath As String, ByVal toPath As String)
        Dim frtb As System.Windows.Forms.RichTextBox
        Dim varNm As String
        Dim xpos As Object
        Dim fs As System.IO.FileStream
        Dim sv_file As String
        Dim answer As DialogResult
        ' An off-screen RichTextBox is used only as a plain-text buffer between LoadFile and
        ' SaveFile, and it is disposed on every exit path.
        frtb = New System.Windows.Forms.RichTextBox
        xpos = sourceFilePath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
        ' Same name extraction as in the list view: the part after the last separator, with ".hp"
        ' or else ".txt" removed, so "C:\v\ABC.hp" gives "ABC".
        varNm = Mid(sourceFilePath, xpos, Len(sourceFilePath) - xpos + 1)
        If Len(varNm) >= 3 Then
            If Mid(varNm, Len(varNm) - 2, 3) = ".hp" Then
                varNm = Mid(varNm, 1, Len(varNm) - 3)
            Else
                If Len(varNm) >= 4 Then
                    If Mid(varNm, Len(varNm) - 3, 4) = ".txt" Then
                        varNm = Mid(varNm, 1, Len(varNm) - 4)
                    End If
                End If
            End If
        End If
        'Open hp file
        Try
            fs = New System.IO.FileStream(sourceFilePath, FileMode.Open)
            frtb.LoadFile(fs, RichTextBoxStreamType.PlainText)
            fs.Close()
        Catch ex As Exception
            ' On any load failure the user is told and nothing is written.
            System.Windows.Forms.MessageBox.Show("Error opening HP calculator variable!", "Upload Variable", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            frtb.Dispose()
            Exit Sub
        End Try
        'Prepare to save to .txt file
        sv_file = toPath + varNm
        ' Dir returns a non-empty name only when sv_file exists, so the overwrite prompt appears
        ' only for an existing target; No leaves the old file untouched.
        If Dir(sv_file) <> "" Then
            answer = MessageBox.Show(sv_file + " already exists!" + vbCrLf + "OK to replace file?", _
                                     "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If answer = DialogResult.No Then
                frtb.Dispose()
                Exit Sub
            End If
        End If
        frtb.SaveFile(sv_file, RichTextBoxStreamType.PlainText)
        frtb.Dispose()
    End Sub

    ''' <summary>
    ''' A True hflag hides the special character bar and a False one shows it. The tab control moves
    ''' between Top 56 and Top 128 and its height changes by the same 72, so its bottom edge stays
    ''' put. The calls must alternate: two hides or two shows in a row change the height by 72 a
    ''' second time.
    ''' </summary>
    Public Sub Show_Special_Char_Bar(ByVal hflag As Boolean)
        If hflag Then
            'hiding the bar
            dradetix2frm.groupBoxSpecialCharacters.Enabled = False
            dradetix2frm.groupBoxSpecialCharacters.Visible = False
            dradetix2frm.tabVarEditor.Top = 56
            dradetix2frm.tabVarEditor.Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right
            dradetix2frm.tabVarEditor.Height += 72
            ' While the bar is hidden, pictBoxShowSCBar is shown in its place; showing the bar
            ' hides it again.
            dradetix2frm.pictBoxShowSCBar.Visible = True
            dradetix2frm.pictBoxShowSCBar.Enabled = True
        Else
            'showing the bar
            dradetix2frm.pictBoxShowSCBar.Visible = False
            dradetix2frm.pictBoxShowSCBar.Enabled = False
            dradetix2frm.groupBoxSpecialCharacters.Enabled = True
            dradetix2frm.groupBoxSpecialCharacters.Visible = True
            dradetix2frm.tabVarEditor.Top = 128
            dradetix2frm.tabVarEditor.Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right
            dradetix2frm.tabVarEditor.Height -= 72
        End If
    End Sub

    ''' <summary>
    ''' Marks the variable on the selected editor tab as read-only, using the tab index directly as
    ''' the vareditorinfo index.
    ''' </summary>
    Public Sub Set_File_Read_Only()
        Dim ans As System.Windows.Forms.DialogResult
        Dim selectedTP As Integer
        selectedTP = dradetix2frm.tabVarEditor.SelectedIndex
        ' Does nothing when no tab is selected, when the tab title starts with "Variable", or when
        ' the page is already read-only.
        If selectedTP = -1 Then Exit Sub
        If Mid(dradetix2frm.tabVarEditor.TabPages(selectedTP).Text, 1, 8) = "Variable" Then Exit Sub
        If vareditorinfo(selectedTP).isReadOnly Then Exit Sub
        ans = DialogResult.Yes
        ' Asks for confirmation only when the page has unsaved edits; an unedited page goes
        ' straight to read-only.
        If vareditorinfo(selectedTP).updated Then
            ans = System.Windows.Forms.MessageBox.Show("Variable has been edited." + vbCrLf + "OK to set to read only?", _
                                                       "Set Access To Ready Only", MessageBoxButtons.YesNo, _
                                                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        End If
        If ans = DialogResult.Yes Then
            vareditorinfo(selectedTP).isReadOnly = True
            ' Clearing updated means the pending edits no longer count as changes, so exit checks
            ' such as CheckChangedCalFiles stop flagging this page.
            vareditorinfo(selectedTP).updated = False
            If Not vareditorinfo(selectedTP).fromCalc Then
                ' The tab icon tells user pages (2) apart from calculator pages (5) once they are
                ' read-only.
                dradetix2frm.tabVarEditor.TabPages.Item(selectedTP).ImageIndex = 2
            Else
                dradetix2frm.tabVarEditor.TabPages.Item(selectedTP).ImageIndex = 5
            End If
        End If
    End Sub
    Public Function LastSaveDradetix2() As Boolean
        'Last save before exiting the program
        'Return value of true if no problem saving dradetix2(program not killled)
        'Return fasle if problem found
        '--------------------------------------------------------
        Dim msg As String
        Dim ans As System.Windows.Forms.DialogResult
        ' Starts as True; each step below that is cancelled or fails sets False and returns at
        ' once, so later steps such as closing variables and saving settings do not run.
        LastSaveDradetix2 = True
        ' Calculator edits are only warned about, not saved; OK goes on with the exit and Cancel
        ' stops it.
        If CheckChangedCalFiles() Then
            msg = "There may be file(s) from calculator updated!" + vbCrLf + "OK to exit?"
            ans = System.Windows.Forms.MessageBox.Show(msg, "Exit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If ans = System.Windows.Forms.DialogResult.Cancel Then
                LastSaveDradetix2 = False
                Exit Function
            End If
        End If

        'Save all variable
        If Not Save_All_Vars() Then
            LastSaveDradetix2 = False
            Exit Function
        End If
        'Save project
        If projectUpdated Then
            ' The project is saved only if it has changed, and a failed save stops the exit.
            If Not SaveProject(False) Then
                LastSaveDradetix2 = False
                Exit Function
            End If
        End If

        'Close all project variables
        exitCloseVar = True
        ' exitCloseVar is set before CloseAllPrjVars so the close runs in exit mode.
        ' SaveApplicationInfo reports its own errors and returns nothing, so the function still
        ' returns True if it fails.
        Call CloseAllPrjVars(True)
        'Save application preference information and GROB preview color
        Call SaveApplicationInfo()
    End Function
    ''' <summary>
    ''' Returns True as soon as any open page is both from the calculator and edited; it uses the
    ''' same test as the calculator list view.
    ''' </summary>
    Public Function CheckChangedCalFiles() As Boolean
        'Check if there is calculator file modified
        'True = yes, False = no
        CheckChangedCalFiles = False
        If gvarEditorPage <> 0 Then
            For hp_indx As Integer = 0 To gvarEditorPage - 1 Step 1
                If vareditorinfo(hp_indx).fromCalc And vareditorinfo(hp_indx).updated Then
                    CheckChangedCalFiles = True
                    Exit For
                End If
            Next
        End If
    End Function
    Public Sub SaveApplicationInfo()
        Dim clr As String
        Dim i, j As Integer
        Dim prevDir As String
        Dim fStyle As Byte
        Dim num_user_defined_vars As Integer
        ' All three settings files go in a "UEdit" folder under the user's Personal (Documents)
        ' folder, which is created if missing.
        prevDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) + IO.Path.DirectorySeparatorChar + "UEdit"
        'Create pre-view folder if does not exist
        '-------------------------------------------------------------
        If System.IO.Directory.Exists(prevDir) Then
        Else
            System.IO.Directory.CreateDirectory(prevDir)
        End If
        'Store preview info into the application data folder
        '-----------------------------------------------------------------------

        'Save dradetix2 initialization No.1 information
        '--------------------------------------------------------------
        Try
            ' Each Write call appends one comma-delimited value, so the order of the Write calls
            ' below is the file layout; adding, removing or moving one shifts every later value.
            FileOpen(1, prevDir + IO.Path.DirectorySeparatorChar + "dradetix2.ini", OpenMode.Output)
            '1 - Number of variable editor pages that are from users' defined (not pulled from calculators)
            '-----------------------------------------------------------------------
            If gvarEditorPage <> 0 Then
                Dim hp_index As Integer
                For hp_index = 0 To gvarEditorPage - 1 Step 1
                    ' The counting loop and the record loop use the same fromCalc test, so the
                    ' count always matches the number of six-value records that follow; for
                    ' example, three pages with one from the calculator write 2 and then 12
                    ' values.
                    If Not vareditorinfo(hp_index).fromCalc Then
                        'user defines own variable (not from calculator)
                        num_user_defined_vars += 1
                    End If
                Next
            End If
            Write(1, num_user_defined_vars)
            '2, 3, 4, 5, and 6
            '--------- information about user-defined variable editor page
            '(status of file modified [updated (true or false)], file path of the file,
            'variable search index, graphic file type, read only flag, keep open flag)
            If gvarEditorPage <> 0 Then
                Dim hp_index As Integer
                For hp_index = 0 To gvarEditorPage - 1 Step 1
                    If Not vareditorinfo(hp_index).fromCalc Then
                        'user defines own variable (not from calculator)
                        Write(1, vareditorinfo(hp_index).updated)
                        Write(1, vareditorinfo(hp_index).filePath)
                        Write(1, vareditorinfo(hp_index).searchIndx)
                        Write(1, vareditorinfo(hp_index).isGrob)
                        Write(1, vareditorinfo(hp_index).isReadOnly)
                        Write(1, vareditorinfo(hp_index).keepOpenUntilClosedByCloseVar)
                    End If
                Next
            End If
            '7 - Grob picture preview size
            '--------------------------------------------------------------
            Write(1, previewSize)

            '8 - Current project path
            '--------------------------------------------------------------
            Write(1, projectPath)

            '9 - Number of times the program has been used
            '--------------------------------------------------------------
            If sharedVersion Then numTimesUsed += 1
            ' The usage counter goes up only when sharedVersion is set, but it is written either
            ' way.
            Write(1, numTimesUsed)

            '10 - Grob color (of current pictBoxPreview) as a string encode of ARGB values
            '--------------------------------------------------------------
            pickx0 = 1 : picky0 = 1 : pickx1 = GRID_X_CELL : picky1 = GRID_Y_CELL
            ' The pick corners are set to span the whole grid, from 1,1 to
            ' GRID_X_CELL,GRID_Y_CELL, before GetGrobStr(False) builds the color string; these
            ' globals stay changed after this routine returns.
            clr = GetGrobStr(False)
            Write(1, clr)

            'Store recently used project in the file
            '--------------------------------------------------------------
            Write(1, gNumRecentProjects)
            ' The count is written first and the list is one-based, from entry 1 to entry
            ' gNumRecentProjects.
            If gNumRecentProjects <> 0 Then
                For i = 1 To gNumRecentProjects
                    Write(1, gRecentProjects(i))
                Next
            End If

            'save dradetix2 form position and size
            '-----------------------------------------------------------------
            If dradetix2frm.Location.X < 0 And dradetix2frm.Location.Y < 0 Then
                'the form could have been minimized before closing the program
                '(pervious closing) so save the old position
                Write(1, gdradetix2frmPosX)
                ' The stored globals replace the live bounds only when both X and Y are negative;
                ' if just one is negative, the live values are still written.
                Write(1, gdradetix2frmPosY)
                Write(1, gdradetix2frmWidth)
                Write(1, gdradetix2frmHeight)
            Else
                Write(1, dradetix2frm.Location.X)
                Write(1, dradetix2frm.Location.Y)
                Write(1, dradetix2frm.Width)
                Write(1, dradetix2frm.Height)
            End If
            'save the default text font for the variable editor
            '-----------------------------------------------------------------
            Write(1, varEditorFont.FontFamily.Name)
            Write(1, varEditorFont.Size)
            ' FontStyle flags fit in a byte because the combined Bold, Italic, Underline and
            ' Strikeout values reach at most 15. The color is then written as four separate bytes,
            ' A, R, G and B.
            fStyle = CByte(varEditorFont.Style)
            Write(1, fStyle)
            Write(1, varEditorColor.A)
            Write(1, varEditorColor.R)
            Write(1, varEditorColor.G)
            Write(1, varEditorColor.B)
        Catch
            ' An error here leaves dradetix2.ini cut short at the failing value, but the two files
            ' below are still attempted.
            MsgBox("Error saving dradetix2 application information!", MsgBoxStyle.Exclamation, "Save Application Information")
        Finally
            ' Closing file number 1 in Finally frees it even after an error, which the next
            ' FileOpen(1, ...) needs.
            FileClose(1)
        End Try

        'Save dradetix2 initialization No.2 information - Grob color used in the pictBoxPreview
        '--------------------------------------------------------------
        Try
            FileOpen(1, prevDir + IO.Path.DirectorySeparatorChar + "dradetix2.pxc", OpenMode.Output)
            ' The grid size comes first, then GRID_X_CELL × GRID_Y_CELL ARGB integers with the
            ' inner loop over j, so all of column i is written before column i + 1.
            Write(1, GRID_X_CELL)
            Write(1, GRID_Y_CELL)
            For i = 1 To GRID_X_CELL
                For j = 1 To GRID_Y_CELL
                    Write(1, grob_colors(i, j).ToArgb)
                Next
            Next
        Catch
            MsgBox("Error saving dradetix2 GROB color information!", MsgBoxStyle.Exclamation, "Save Application Information")
        Finally
            FileClose(1)
        End Try

        'Save dradetix2 HP command/function list
        '--------------------------------------------------------------
        Try
            ' Command names are written as a count followed by entries 0 to numCmdFuncNames - 1; a
            ' count of 0 writes only the count.
            FileOpen(1, prevDir + IO.Path.DirectorySeparatorChar + "hp4xcmdlst", OpenMode.Output)
            '1) number of command/function names
            Write(1, numCmdFuncNames)
            '2) command/function names
            For i = 0 To numCmdFuncNames - 1 Step 1
                Write(1, hp4xcmdlst(i))
            Next
        Catch
            MsgBox("Error saving dradetix2 command/function list information!", MsgBoxStyle.Exclamation, "Save Application Information")
        Finally
            FileClose(1)
        End Try
    End Sub
End Module
