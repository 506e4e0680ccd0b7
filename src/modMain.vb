' Holds the shared state of a desktop editor for variable files and grob images, and drives its
' start-up. Main finds the program folder, runs dradetix2Init to reset project state and edition
' controls, builds the drive tree and views, then shows the intro dialog. A project is kept as
' groups of parallel 1-based arrays, one group per category, each with its own counter; Add_Var
' grows the var, grob and grob-support groups so that all arrays in a group stay the same length.
' A list-view context menu, wired at start-up, sets its captions from viewMode and routes clicks
' to open or add variables. Two mirror functions swap backslash escape sequences for display
' symbols and back.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D.Matrix
Imports System.IO
Imports System.collections
Partial Module modMain
    ''' <summary>
    ''' Both are set in dradetix2Init: an opaque light colour from ARGB (255, 192, 255, 255) and
    ''' black.
    ''' </summary>
    Public labelBackColor As Color
    Public labelForeColor As Color
    Public numCmdFuncNames As Integer
    Public hp4xcmdlst() As String
    Public hp_header0 As String
    Public gFindScope As Integer
    ''' <summary>
    ''' Reset to RichTextBoxFinds.None by dradetix2Init.
    ''' </summary>
    Public gFindOptions As RichTextBoxFinds
    Public gFindSi As Integer
    Public gFindEnd As Boolean
    Public gFindMatchCase As Boolean
    Public gFindMatchWhole As Boolean
    Public gFindUp As Boolean
    Public vareditorinfo() As dradetix2vareditorinfo
    Public oldProj As Boolean
    Public projectName As String
    Public projectPath As String
    ''' <summary>
    ''' Each counter is the item count of its category and also the highest valid index of that
    ''' category's arrays. Index 0 is never used, so an empty category has count 0 and loops run 1
    ''' To count.
    ''' </summary>
    Public num_var_var As Integer
    Public num_var_grob As Integer
    Public num_var_var_ref As Integer
    Public num_var_grob_ref As Integer
    Public prj_last_sent_date As Date
    Public grob_design_file_num As Integer
    Public projectUpdated As Boolean
    Public sendOnlyUpdatedVars As Boolean
    ''' <summary>
    ''' The var_*_var arrays are parallel: entry x of every array describes the same project
    ''' variable, and Add_Var resizes all seven together.
    ''' </summary>
    Public var_name_var() As String
    Public var_edited_date_var() As Date
    Public var_sent_date_var() As String
    Public var_path_hp_var() As String
    Public var_path_var() As String
    Public var_comment_var() As String
    Public var_need_send_var() As Integer
    Public var_name_grob() As String
    Public var_edited_date_grob() As Date
    Public var_sent_date_grob() As String
    Public var_path_hp_grob() As String
    Public var_path_grob() As String
    Public var_comment_grob() As String
    Public var_need_send_grob() As Integer
    ''' <summary>
    ''' Add_Var grows the grob support group, counted by num_var_grob_ref. The var support group is
    ''' not grown anywhere in this module.
    ''' </summary>
    Public var_name_var_support() As String
    Public var_edited_date_var_support() As String
    Public var_sent_date_var_support() As String
    Public var_path_hp_var_support() As String
    Public var_path_var_support() As String
    Public var_comment_var_support() As String
    Public var_need_send_var_support() As Integer
    Public var_name_grob_support() As String
    Public var_edited_date_grob_support() As Date
    Public var_sent_date_grob_support() As String
    Public var_path_hp_grob_support() As String
    Public var_path_grob_support() As String
    Public var_comment_grob_support() As String
    Public var_need_send_grob_support() As Integer
    Public exitCloseVar As Boolean
    ''' <summary>
    ''' Values for viewMode. VIEW_VAR_EDITOR and VIEW_GROB_EDITOR reuse the numbers 1 and 2, but
    ''' they are for toolMode, so the two sets must not be mixed.
    ''' </summary>
    Public Const PROJECT_VIEW As Integer = 1
    Public Const DOWNLOAD_FILE_VIEW As Integer = 2
    Public Const DOWNLOAD_PROJECT_VIEW As Integer = 3
    Public Const DOWNLOAD_FILE_FROM_CALC_VIEW As Integer = 4
    Public Const VIEW_VAR_EDITOR As Integer = 1
    Public Const VIEW_GROB_EDITOR As Integer = 2
    Public gDragDropValidDrop As Boolean
    Public gCurDir As String
    Public Const SHAREDWARE_VERSION_MAX_RUN As Integer = 30
    Public Const SHAREDWARE_VERSION_NOTICE_TIME As Integer = 20
    Public Const ALLOWED_TO_RUN As Integer = 1
    Public Const ALLOWED_TO_RUN_WITH_NOTICE As Integer = 2
    Public Const NOT_ALLOWED_TO_RUN_WITH_NOTICE As Integer = 3
    Public Const MAX_NUM_OF_PROJECTS_ALLOWED_FOR_LITE_VERSION As Integer = 1
    Public gRecentProjects() As String
    Public Const DRADETIX2DEFAULTWIDTH As Integer = 758
    Public Const DRADETIX2DEFAULTHEIGHT As Integer = 808
    Public gdradetix2frmPosX As Integer
    Public gdradetix2frmPosY As Integer
    Public gdradetix2frmWidth As Integer
    Public gdradetix2frmHeight As Integer

    ''' <summary>
    ''' Module fields are initialised in declaration order, so these forms exist before the
    ''' Graphics, pens and brushes below use them.
    ''' </summary>
    Public dradetix2frm As dradetix2Form = New dradetix2Form
    Public dradetix2Findfrm As dradetix2FindForm = New dradetix2FindForm
    Public dradetix2Introfrm As dradetix2intro = New dradetix2intro
    Public dradetix2Registerfrm As dradetix2register = New dradetix2register
    Public dradetix2CmdListfrm As dradetix2CmdForm = New dradetix2CmdForm
    Public dradetix2KeyLabelsDesignfrm As dradetix2KeyLabelDesigner = New dradetix2KeyLabelDesigner

    Public varEditorFont As Font
    Public varEditorColor As Color = Color.Black
    Public varEditorSelFont As Font = New Font("Times", 10, FontStyle.Bold)
    Public gChangeAsciiSym As Boolean
    Public angle As Integer = 0
    Public fraction_mark As Integer = 1 '0=comma,1=point
    Public translate As Integer = 3     '0=none,1=line ends,2=chars 128-159,3=chars 128-255 -- default use method 3

    '////------dradetix2 editor variables------//
    Public gvarEditorPage As Integer = 0
    Public gNewVarIndx As Integer = 0   'global variable editor number - number of last var editor being editted
    '////-------------------------------------//
    Public dradetix2Graphics As Graphics = dradetix2frm.CreateGraphics
    Public dradetix2PenGrid As Pen = New Pen(Color.Gray, 1)
    Public dradetix2PenLine As Pen = New Pen(Color.Gray, 2)
    Public dradetix2PenPixelOn As Pen = New Pen(Color.Black, 1)
    Public dradetix2PenPixelOff As Pen = New Pen(Color.White, 1)
    Public dradetix2penSelectPoint As Pen = New Pen(Color.Black, 1)
    Public dradetix2PenPickUp As Pen = New Pen(Color.Black, 1)
    Public dradetix2ToolTip As ToolTip = New ToolTip()
    Public grobSpace As Graphics = dradetix2frm.pictBoxGrobWorkSpace.CreateGraphics()
    ''' <summary>
    ''' The brushes copy the pen colours at initialisation time. Color is a value type, so a later
    ''' change to a pen's colour does not reach these brushes.
    ''' </summary>
    Public grobSpaceBrushPixelOn As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(dradetix2PenPixelOn.Color)
    Public grobSpaceBrushPixelOff As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(dradetix2PenPixelOff.Color)
    ''' <summary>
    ''' The first preview bitmap is twice the size of the second in each dimension: 262×160 against
    ''' 131×80.
    ''' </summary>
    Public grobSpacePreviewBitMap1 As Bitmap = New Bitmap(262, 160)
    Public grobSpacePreviewBitMap As Bitmap = New Bitmap(131, 80)
    ''' <summary>
    ''' A VB array bound of 37 gives 38 slots, indexed 0 to 37.
    ''' </summary>
    Public spec_char(37) As String
    ''' <summary>
    ''' The command words are lowercase and written in escape form, for example "str\-&gt;". These
    ''' are the same backslash sequences that textAsciiToSym turns into symbols.
    ''' </summary>
    Public hp4xcmdlst0 As String() = New String() {"xor", "while", "wait", "vtype", "vars", "updir", "until", "type", "tvars", "tline", _
        "time", "ticks", "then", "swap", "sub", "str\->", "stof", "stoalarm", "sto+", "sto/", _
        "sto*", "sto-", "sto", "step", "start", "size", "sign", "sf", "same", "rot", _
        "rolld", "roll", "rnd", "repl", "repeat", "rdz", "rclf", "rclalarm", "rcl", "rand", _
        "r\->b", "pview", "puti", "put", "purge", "pos", "pixon", "pixoff", "pix?", "pict", _
        "pick", "pgdir", "pdim", "path", "over", "or", "off", "obj\->", "num", "not", _
        "next", "neg", "mod", "min", "mem", "list\->", "line", "key", "ip", "input", _
        "incr", "im", "ifte", "ift", "iferr", "if", "home", "hms+", "hms-", "halt", _
        "gxor", "grob", "gor", "geti", "get", "fs?c", "fs?", "fp", "for", "floor", _
        "findalarm", "fc?c", "fc?", "eval", "erase", "end", "else", "dupn", "dup2", "dup", _
        "dropn", "drop2", "drop", "doerr", "do", "depth", "decr", "ddays", "date", "crdir", _
        "chr", "cf", "case", "bytes", "box", "blank", "beep", "b\->r", "arry\->", "and", _
        "abs", ">", "==", "<", "+", "\->tag", "\->str", "\->obj", "\->list", "\->list", _
        "\->hms", "\->grob", "/", "*", "%t", "%ch", "%", "-", "sin", "asin", _
        "cos", "acos", "tan", "atan", "inv", "sq", "^", "ceil", "hms\->", "err0", _
        "errm", "errn", "alog", "log", "exp", "ln", "date+"}
    ''' <summary>
    ''' Bound 50 gives 51 slots, indexed 0 to 50.
    ''' </summary>
    Public keyLabels(50) As String
    Private myComparer As Object = New myReverserClass
    Public gFindNew As Boolean = False
    ''' <summary>
    ''' Both start at -1, below any zero-based index.
    ''' </summary>
    Public gFindFirstIndx As Integer = -1
    Public gLastChangedEditorSi As Integer = -1
    Public selectDownloadProjectViewForOpenedProject As Boolean = True
    ''' <summary>
    ''' Main passes this starting value to SetUpView, so the application opens in project view.
    ''' </summary>
    Public viewMode As Integer = PROJECT_VIEW
    Public dropDataSource As Integer = 0
    Public openCalVar As Boolean = False    'false=dialogview 'true=popped window mode
    Public toolMode As Integer = VIEW_VAR_EDITOR
    ''' <summary>
    ''' dradetix2Init reads this to choose the edition caption and to show or hide the register
    ''' controls.
    ''' </summary>
    Public sharedVersion As Boolean = True
    Public wwwSite As String = "www.calceditor.example"
    Public numTimesUsed As Integer = 0
    Public gNumProjectsOpened As Integer = 0
    Public gNumRecentProjects As Integer = 0


    <STAThread()> _
    Sub Main()
        ' The directory is cut from the executable path. For "C:\app\x.exe", LastIndexOf gives 6,
        ' indx becomes 8, and Mid(s, 1, 6) returns "C:\app" without the trailing separator.
        gCurDir = Reflection.Assembly.GetExecutingAssembly.Location
        Dim indx As Integer = gCurDir.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
        gCurDir = Mid(gCurDir, 1, indx - 2)
        set_hp_header()
        dradetix2Init()
        ' The lite-edition check decides which argument setupSpecialChar receives.
        If isLiteEdition(False, "") Then
            setupSpecialChar(True)
        Else
            setupSpecialChar(False)
        End If
        ' End stops the whole process at once when the drive tree cannot be built, so nothing
        ' after this line runs.
        If Not SetUpDriveDirNodes() Then End
        SetUpView(viewMode)
        SetToolView(toolMode)


        GetApplicationInfo()
        ' The first root node is selected so that the list view has content to show before the
        ' intro dialog opens.
        dradetix2frm.treeViewDRADETIX2.SelectedNode = dradetix2frm.treeViewDRADETIX2.Nodes.Item(0)
        Display_File_Or_Project_View(dradetix2frm.treeViewDRADETIX2.SelectedNode)
        ' Main calls no Application.Run. The modal ShowDialog call supplies the message loop, and
        ' Main returns when this dialog closes.
        dradetix2Introfrm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Returns the same constant on every call, whatever the edition or usage count.
    ''' </summary>
    Public Function isAllowedToRun() As Integer
        Return ALLOWED_TO_RUN   '1=allowed to run
    End Function

    Public Sub dradetix2Init()

        ' The context menu is attached before any other set-up, so it exists before the list view
        ' can be right-clicked.
        addContextMenuForListViewDRADETIX2()
        ' Both flags start as False, so the comparison is True and gFindMatchCase starts as False.
        gFindMatchCase = Not (gFindMatchWhole = gFindUp)
        gFindOptions = RichTextBoxFinds.None
        grob_design_file_num = 1
        dradetix2frm.tabVarEditor.ImageList = dradetix2frm.imgLstTabVarEditor
        ' Using the file-system separator makes TreeNode.FullPath a usable folder path for the
        ' list-view handlers and Add_Var.
        dradetix2frm.treeViewDRADETIX2.PathSeparator = IO.Path.DirectorySeparatorChar

        ' The lines that follow put the project back to an empty, unsaved state with no name and
        ' zero-based counters untouched.
        get_char_file()
        projectName = ""
        projectPath = ""
        projectUpdated = False
        sendOnlyUpdatedVars = False
        prj_last_sent_date = #1/1/1990#
        ' An empty projectName is shown as "New". The context-menu popup handler and Add_Var use
        ' the same word.
        dradetix2frm.lblProjectName.Text = "New"
        SetUpProjectViewNodes()
        exitCloseVar = False

        If sharedVersion Then
            dradetix2Introfrm.lblSharewareVersion.Text = "Lite Edition"
            dradetix2frm.menuItemRegister.Enabled = True
            dradetix2frm.menuItemRegister.Visible = True
            dradetix2frm.pictBoxRegister.Enabled = True
            dradetix2frm.pictBoxRegister.Visible = True
        Else
            dradetix2Introfrm.lblSharewareVersion.Text = "Advanced Edition"
            dradetix2frm.menuItemRegister.Enabled = False
            dradetix2frm.menuItemRegister.Visible = False
            dradetix2frm.pictBoxRegister.Enabled = False
            dradetix2frm.pictBoxRegister.Visible = False
        End If

        labelBackColor = Color.FromArgb(255, 192, 255, 255)
        labelForeColor = Color.Black
    End Sub
    '///simultate popup listview as context menu, this is next best thing
    Public Sub addContextMenuForListViewDRADETIX2()


        ' Both items are created with no caption; the Popup handler fills them in each time the
        ' menu opens.
        Dim contextMenuListViewDRADETIX2 As ContextMenu = New ContextMenu
        Dim menuItem1ForContextMenuListViewDRADETIX2 As MenuItem = New MenuItem
        Dim menuItem2ForContextMenuListViewDRADETIX2 As MenuItem = New MenuItem

        dradetix2frm.listViewDRADETIX2.ContextMenu = contextMenuListViewDRADETIX2
        contextMenuListViewDRADETIX2.MenuItems.Add(menuItem1ForContextMenuListViewDRADETIX2)
        contextMenuListViewDRADETIX2.MenuItems.Add(menuItem2ForContextMenuListViewDRADETIX2)

        AddHandler menuItem1ForContextMenuListViewDRADETIX2.Click, AddressOf listViewDRADETIX2menuItem1_click
        AddHandler menuItem2ForContextMenuListViewDRADETIX2.Click, AddressOf listViewDRADETIX2menuItem2_click
        ' Popup fires just before the menu is shown, so its captions always match the current
        ' viewMode.
        AddHandler contextMenuListViewDRADETIX2.Popup, AddressOf listViewDRADETIX2ContextMenuPopupEventHandler


    End Sub

    Public Sub listViewDRADETIX2ContextMenuPopupEventHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim cm As ContextMenu

        ' In this view the menu keeps whatever captions it had before. The click handlers make the
        ' same viewMode check and ignore clicks here.
        If viewMode = DOWNLOAD_FILE_FROM_CALC_VIEW Then Exit Sub
        cm = dradetix2frm.listViewDRADETIX2.ContextMenu
        Select Case viewMode
            Case DOWNLOAD_PROJECT_VIEW
                cm.MenuItems(0).Text = "Open Project"
                ' Project-download view has one action only, so the second item is blanked,
                ' disabled and hidden.
                cm.MenuItems(1).Text = ""
                cm.MenuItems(1).Enabled = False
                cm.MenuItems(1).Visible = False
            Case DOWNLOAD_FILE_VIEW
                cm.MenuItems(0).Text = "Open Variable"
                ' The second item may have been hidden by an earlier popup in project view, so it
                ' must be shown again here.
                cm.MenuItems(1).Enabled = True
                cm.MenuItems(1).Visible = True
                ' An unnamed project is shown as 'New', the same as lblProjectName after
                ' dradetix2Init.
                If projectName = "" Then
                    cm.MenuItems(1).Text = "Add Variable To Project 'New'"
                Else
                    cm.MenuItems(1).Text = "Add Variable To Project '" & projectName & "'"
                End If

        End Select

    End Sub

    Public Sub listViewDRADETIX2menuItem1_click(ByVal sender As Object, ByVal e As EventArgs)
        If viewMode = DOWNLOAD_FILE_FROM_CALC_VIEW Then Exit Sub 'just to be safe
        processListViewDRADETIX2_Item1()
    End Sub
    ''' <summary>
    ''' Builds a full path for the selected list items from the selected tree node and opens it as a
    ''' project or as a variable, depending on viewMode.
    ''' </summary>
    Public Sub processListViewDRADETIX2_Item1()
        Dim lItem As ListViewItem
        Dim item As ListView.SelectedListViewItemCollection
        Dim varName As String

        Select Case viewMode
            Case DOWNLOAD_PROJECT_VIEW
                item = dradetix2frm.listViewDRADETIX2.SelectedItems
                For Each lItem In item
                    ' Replace collapses a doubled separator, which appears when a node's text
                    ' already ends in one. For example, a node path of "C:\\proj" becomes
                    ' "C:\proj". Exit For means only the first selected item is opened as a
                    ' project.
                    varName = dradetix2frm.treeViewDRADETIX2.SelectedNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar & lItem.Text
                    OpenProject(varName)
                    Exit For
                Next
            Case DOWNLOAD_FILE_VIEW
                item = dradetix2frm.listViewDRADETIX2.SelectedItems
                For Each lItem In item
                    varName = dradetix2frm.treeViewDRADETIX2.SelectedNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar & lItem.Text
                    ' In file view every selected item is opened, one Open_Var call each.
                    Open_Var(varName)
                Next

        End Select
    End Sub
    Public Sub listViewDRADETIX2menuItem2_click(ByVal sender As Object, ByVal e As EventArgs)
        If viewMode = DOWNLOAD_FILE_FROM_CALC_VIEW Then Exit Sub
        processListViewDRADETIX2_Item2()
    End Sub
    Public Sub processListViewDRADETIX2_Item2()
        Dim lItem As ListViewItem
        Dim item As ListView.SelectedListViewItemCollection

        Select Case viewMode
            ' Project-download view has no add action, so this case does nothing.
            Case DOWNLOAD_PROJECT_VIEW
            Case DOWNLOAD_FILE_VIEW
                item = dradetix2frm.listViewDRADETIX2.SelectedItems
                For Each lItem In item
                    ' The folder path and the file name are passed separately, which is the form
                    ' Add_Var expects.
                    Add_Var(dradetix2frm.treeViewDRADETIX2.SelectedNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar), lItem.Text)
                Next
        End Select
    End Sub
    '//add varPath and fileName to project
    Public Sub Add_Var(ByVal varPath As String, ByVal fileName As String)
        Dim var_name As String
        Dim indx1 As Integer
        Dim msg As String
        Dim reply As DialogResult
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim prjName As String

        ' An empty varPath means the caller has no file yet, so the user picks one in a dialog.
        If varPath = "" Then
            ' The file name is cleared first so that a cancelled dialog returns "" and not the
            ' previous selection.
            dradetix2frm.OpenFileDialogHP4XVar.FileName = ""

            dradetix2frm.OpenFileDialogHP4XVar.Filter = "User-RPL Variables (*)|*"
            prjName = projectName
            If prjName = "" Then prjName = "New"
            dradetix2frm.OpenFileDialogHP4XVar.Title = "Add User-RPL Variable To Project '" & prjName & "'"

            dradetix2frm.OpenFileDialogHP4XVar.ShowDialog()

            var_name = dradetix2frm.OpenFileDialogHP4XVar.FileName
            If var_name = "" Then       'cancel button
                Exit Sub
            End If
            ' indx1 is the 1-based position just after the last separator. For "C:\d\f",
            ' LastIndexOf gives 4, so indx1 is 6, fileName is Mid(s, 6, 1) = "f", and varPath is
            ' Mid(s, 1, 4) = "C:\d".
            indx1 = var_name.LastIndexOf(IO.Path.DirectorySeparatorChar) + 2
            fileName = Mid(var_name, indx1, Len(var_name) - indx1 + 1)
            varPath = Mid(var_name, 1, indx1 - 2)  'get path name
        End If

        var_name = varPath & IO.Path.DirectorySeparatorChar & fileName    'full var path+var name

        ' CheckIfGrob receives the full file path and decides which category the file joins.
        If Not CheckIfGrob(var_name) Then

            ' A duplicate is the same path and name pair. When one is found, a warning is shown
            ' and nothing changes, so the project is not marked as updated.
            If num_var_var <> 0 Then
                For x = 1 To num_var_var
                    If var_path_var(x) = varPath And var_name_var(x) = fileName Then
                        msg = fileName & " is already in project."
                        reply = MessageBox.Show(msg, "Add Item", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                Next
            End If

            ' The counter is raised first, and every array in the group is then resized to the new
            ' count. This keeps all seven arrays parallel, even though only path, name and edited
            ' date get values here; the other new slots keep their default values.
            num_var_var = num_var_var + 1
            ReDim Preserve var_path_var(num_var_var)
            ReDim Preserve var_name_var(num_var_var)
            ReDim Preserve var_path_hp_var(num_var_var)
            ReDim Preserve var_comment_var(num_var_var)
            ReDim Preserve var_edited_date_var(num_var_var)
            ReDim Preserve var_sent_date_var(num_var_var)
            ReDim Preserve var_need_send_var(num_var_var)

            var_path_var(num_var_var) = varPath
            var_name_var(num_var_var) = fileName
            ' The time of adding is stored as the entry's edited date.
            var_edited_date_var(num_var_var) = Date.Now   'file last date edited


        Else
            ' A grob file is added to the grob group on Yes and to the grob support group on No.
            msg = "Add " & fileName & " as GROB Variable?  Press YES if yes, press NO to save as Project GROB Design file "
            reply = MessageBox.Show(msg, "Add GROB File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If reply = DialogResult.Yes Then

                If num_var_grob <> 0 Then
                    For y = 1 To num_var_grob
                        If var_path_grob(y) = varPath And var_name_grob(y) = fileName Then
                            msg = fileName & " is already in project."
                            reply = MessageBox.Show(msg, "Add Item", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                    Next
                End If

                num_var_grob = num_var_grob + 1
                ReDim Preserve var_path_grob(num_var_grob)
                ReDim Preserve var_name_grob(num_var_grob)
                ReDim Preserve var_path_hp_grob(num_var_grob)
                ReDim Preserve var_comment_grob(num_var_grob)
                ReDim Preserve var_edited_date_grob(num_var_grob)
                ReDim Preserve var_sent_date_grob(num_var_grob)
                ReDim Preserve var_need_send_grob(num_var_grob)

                var_path_grob(num_var_grob) = varPath
                var_name_grob(num_var_grob) = fileName
                var_edited_date_grob(num_var_grob) = Date.Now   'file last date edited
            Else
                If num_var_grob_ref <> 0 Then
                    For z = 1 To num_var_grob_ref
                        If var_path_grob_support(z) = varPath And var_name_grob_support(z) = fileName Then
                            msg = fileName & " is already in project."
                            reply = MessageBox.Show(msg, "Add Item", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                    Next
                End If

                ' Same grow-then-fill steps as the var group, using num_var_grob_ref as the count
                ' and top index.
                num_var_grob_ref = num_var_grob_ref + 1
                ReDim Preserve var_path_grob_support(num_var_grob_ref)
                ReDim Preserve var_name_grob_support(num_var_grob_ref)
                ReDim Preserve var_path_hp_grob_support(num_var_grob_ref)
                ReDim Preserve var_comment_grob_support(num_var_grob_ref)
                ReDim Preserve var_edited_date_grob_support(num_var_grob_ref)
                ReDim Preserve var_sent_date_grob_support(num_var_grob_ref)
                ReDim Preserve var_need_send_grob_support(num_var_grob_ref)

                var_path_grob_support(num_var_grob_ref) = varPath
                var_name_grob_support(num_var_grob_ref) = fileName
                var_edited_date_grob_support(num_var_grob_ref) = Date.Now   'file last date edited
            End If

            ' The grob portfolio is refreshed only for grob files, whichever of the two groups was
            ' chosen.
            Display_Project_Grob_Portfolio()

        End If

        ' After any successful add, the project tree is rebuilt and expanded, the view switches to
        ' project view, and the project is flagged as updated before its display status is saved.
        SetUpProjectViewNodes()
        SetUpView(PROJECT_VIEW)
        dradetix2frm.treeViewProject.ExpandAll()
        projectUpdated = True
        SaveProjectDisplayStatus()

    End Sub

    ''' <summary>
    ''' Each Replace runs over the whole result of the one before, so the order of the lines decides
    ''' the result when two patterns could match the same text. Matching is ordinal and
    ''' case-sensitive: "\pi" gives π while "\PI" gives Π. For example, "str\-&gt;" becomes "str→".
    ''' </summary>
    Public Function textAsciiToSym(ByVal myText As String) As String
        Dim s As String

        s = myText
        s = s.Replace("\<)", "⊾")
        ' Some targets are given as numeric character codes rather than literal characters.
        s = s.Replace("\x-", ChrW(&HF7C2))

        s = s.Replace("\.V", ChrW(&HF76A))
        s = s.Replace("\v/", "√")
        s = s.Replace("\.S", "∫")
        s = s.Replace("\GS", "∑")
        s = s.Replace("\|>", "►")
        s = s.Replace("\pi", "π")
        s = s.Replace("\.d", "ə")

        s = s.Replace("\<=", "≤")
        s = s.Replace("\>=", "≥")
        s = s.Replace("\=/", "≠")
        s = s.Replace("\Ga", "α")
        s = s.Replace("\->", "→")
        s = s.Replace("\<-", "←")
        s = s.Replace("\|v", "↓")
        s = s.Replace("\|^", "↑")
        s = s.Replace("\Gg", "γ")
        s = s.Replace("\Gd", "δ")
        s = s.Replace("\Ge", "ε")
        s = s.Replace("\Gn", "η")
        s = s.Replace("\Gh", "θ")
        s = s.Replace("\GI", "λ")
        s = s.Replace("\Gr", "ρ")
        s = s.Replace("\Gs", "σ")
        s = s.Replace("\Gt", "τ")
        s = s.Replace("\Gw", "ω")
        s = s.Replace("\GD", "Δ")
        s = s.Replace("\PI", "Π")
        s = s.Replace("\GW", "Ω")
        s = s.Replace("\oo", "∞")
        s = s.Replace("\<<", Chr(&HAB))
        s = s.Replace("\^o", "°")
        s = s.Replace("\Gm", "µ")
        s = s.Replace("\>>", Chr(&HBB))
        s = s.Replace("\.x", "×")
        s = s.Replace("\O/", "Ø")
        s = s.Replace("\:-", Chr(&HF7))

        Return s

    End Function

    ''' <summary>
    ''' Uses the same pairs as textAsciiToSym, in reverse. A symbol that was already present as a
    ''' literal in the original text also becomes an escape sequence, so converting there and back
    ''' gives exactly the original text only when it had none of these symbols.
    ''' </summary>
    Public Function textSymToAscii(ByVal myText As String) As String
        Dim s As String

        s = myText
        s = s.Replace("⊾", "\<)")
        s = s.Replace(ChrW(&HF7C2), "\x-")
        s = s.Replace(ChrW(&HF76A), "\.V")
        s = s.Replace("√", "\v/")
        s = s.Replace("∫", "\.S")
        s = s.Replace("∑", "\GS")
        s = s.Replace("►", "\|>")
        s = s.Replace("π", "\pi")
        s = s.Replace("ə", "\.d")

        s = s.Replace("≤", "\<=")
        s = s.Replace("≥", "\>=")
        s = s.Replace("≠", "\=/")
        s = s.Replace("α", "\Ga")
        s = s.Replace("→", "\->")
        s = s.Replace("←", "\<-")
        s = s.Replace("↓", "\|v")
        s = s.Replace("↑", "\|^")
        s = s.Replace("γ", "\Gg")
        s = s.Replace("δ", "\Gd")
        s = s.Replace("ε", "\Ge")
        s = s.Replace("η", "\Gn")
        s = s.Replace("θ", "\Gh")
        s = s.Replace("λ", "\GI")
        s = s.Replace("ρ", "\Gr")
        s = s.Replace("σ", "\Gs")
        s = s.Replace("τ", "\Gt")
        s = s.Replace("ω", "\Gw")
        s = s.Replace("Δ", "\GD")
        s = s.Replace("Π", "\PI")
        s = s.Replace("Ω", "\GW")
        s = s.Replace("∞", "\oo")
        s = s.Replace(Chr(&HAB), "\<<")
        s = s.Replace("°", "\^o")
        s = s.Replace("µ", "\Gm")
        s = s.Replace(Chr(&HBB), "\>>")
        s = s.Replace("×", "\.x")
        s = s.Replace("Ø", "\O/")
        ' Chr maps values above 127 through the system's ANSI code page, while ChrW uses the value
        ' as a Unicode code point, so the Chr results can differ between machines.
        s = s.Replace(Chr(&HF7), "\:-")

        Return s

    End Function

End Module
