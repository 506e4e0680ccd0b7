Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Math
Imports System.Drawing
Imports System.Drawing.SystemIcons
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Microsoft
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Media
Imports System.Windows.Forms


Partial Class dradetix2Form
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dradetix2Form))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.menuItemNewProject = New System.Windows.Forms.MenuItem
        Me.menuItemOpenProject = New System.Windows.Forms.MenuItem
        Me.menuItemSaveProject = New System.Windows.Forms.MenuItem
        Me.menuItemSaveProjectAs = New System.Windows.Forms.MenuItem
        Me.menuItemRecentProjects = New System.Windows.Forms.MenuItem
        Me.menuClearRecentProjectsHistory = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.menuItemNewVar = New System.Windows.Forms.MenuItem
        Me.menuItemOpenVar = New System.Windows.Forms.MenuItem
        Me.menuItemSaveVar = New System.Windows.Forms.MenuItem
        Me.menuItemSaveVarAs = New System.Windows.Forms.MenuItem
        Me.menuItemCloseVariable = New System.Windows.Forms.MenuItem
        Me.menuItemCloseAllVars = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.menuItemAddItem = New System.Windows.Forms.MenuItem
        Me.menuItemRemoveItem = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.menuItemExit = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.menuItemReadOnly = New System.Windows.Forms.MenuItem
        Me.menuItemInsertFile = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorInsertTimeDate = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorCut = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorCopy = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorUndo = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorRedo = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.menuItemFind = New System.Windows.Forms.MenuItem
        Me.menuItemFindNext = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorInsertSelPoint = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorDrawLineBox = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorPaintBlankBox = New System.Windows.Forms.MenuItem
        Me.menuItemInsertGrob = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.menuItemDisplaySelectedGrob = New System.Windows.Forms.MenuItem
        Me.menuItemEditGrob = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.menuItemViewProject = New System.Windows.Forms.MenuItem
        Me.menuItemViewDownload = New System.Windows.Forms.MenuItem
        Me.menuItemViewDownloadFile = New System.Windows.Forms.MenuItem
        Me.menuItemViewDownloadProject = New System.Windows.Forms.MenuItem
        Me.menuItemViewDownloadFromCalculator = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.menuItemViewVarEditor = New System.Windows.Forms.MenuItem
        Me.menuItemViewGrobEditor = New System.Windows.Forms.MenuItem
        Me.menuItemVarEditorFont = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.menuItemCutGrob = New System.Windows.Forms.MenuItem
        Me.menuItemCopyGrob = New System.Windows.Forms.MenuItem
        Me.menuItemPasteGrob = New System.Windows.Forms.MenuItem
        Me.menuItemClearWorkSpace = New System.Windows.Forms.MenuItem
        Me.menuItemSelectPoint = New System.Windows.Forms.MenuItem
        Me.menuItemSelectRegion = New System.Windows.Forms.MenuItem
        Me.menuItemMoveGrob = New System.Windows.Forms.MenuItem
        Me.menuItemCenterGrob = New System.Windows.Forms.MenuItem
        Me.menuItemDrawLineBox = New System.Windows.Forms.MenuItem
        Me.menuItemOpenGrob = New System.Windows.Forms.MenuItem
        Me.menuItemSaveGrob = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.menuItemHelp = New System.Windows.Forms.MenuItem
        Me.menuItemRegister = New System.Windows.Forms.MenuItem
        Me.menuItemAbout = New System.Windows.Forms.MenuItem
        Me.menuItemWWW = New System.Windows.Forms.MenuItem
        Me.menuItemWebSite = New System.Windows.Forms.MenuItem
        Me.pictBoxSaveGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxGrobPreview = New System.Windows.Forms.PictureBox
        Me.lblGrobPreview = New System.Windows.Forms.Label
        Me.pictBoxOpenGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxClearGrobWS = New System.Windows.Forms.PictureBox
        Me.pictBoxCutGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxCopyGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxPasteGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxPenPosition = New System.Windows.Forms.PictureBox
        Me.pictBoxSelectedRegion = New System.Windows.Forms.PictureBox
        Me.pictBoxGrobPen = New System.Windows.Forms.PictureBox
        Me.pictBoxMergeMode = New System.Windows.Forms.PictureBox
        Me.pictBoxGrobCenterMode = New System.Windows.Forms.PictureBox
        Me.pictBoxGrobPenWidth = New System.Windows.Forms.PictureBox
        Me.pictBoxCharSize = New System.Windows.Forms.PictureBox
        Me.pictBoxSelectPoint = New System.Windows.Forms.PictureBox
        Me.pictBoxDrawLineBox = New System.Windows.Forms.PictureBox
        Me.pictBoxCenterGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxMoveGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxPickUpGrob = New System.Windows.Forms.PictureBox
        Me.groupBoxGrobToolBox = New System.Windows.Forms.GroupBox
        Me.PictureBoxPickColor = New System.Windows.Forms.PictureBox
        Me.PictureBoxColorEdit = New System.Windows.Forms.PictureBox
        Me.pictBoxChangeSize = New System.Windows.Forms.PictureBox
        Me.pictBoxPixelColor = New System.Windows.Forms.PictureBox
        Me.pictBoxChangeColor = New System.Windows.Forms.PictureBox
        Me.pictBoxGrobWorkSpace = New System.Windows.Forms.PictureBox
        Me.imgLstGrobToolBox = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCoordinates = New System.Windows.Forms.Label
        Me.lblDeltaxy = New System.Windows.Forms.Label
        Me.panelGrobEditor = New System.Windows.Forms.Panel
        Me.ButtonPixelColorEdit = New System.Windows.Forms.Button
        Me.panelVarEditor = New System.Windows.Forms.Panel
        Me.groupBoxVarEditorTool = New System.Windows.Forms.GroupBox
        Me.pictBoxLabelsCodeToTool = New System.Windows.Forms.PictureBox
        Me.pictBoxInsertKeyLabelsOffCode = New System.Windows.Forms.PictureBox
        Me.pictBoxInsertKeyLabelsCode = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorInsertColor = New System.Windows.Forms.PictureBox
        Me.pictBoxVarFont = New System.Windows.Forms.PictureBox
        Me.pictBoxCloseAllVars = New System.Windows.Forms.PictureBox
        Me.pictBoxCloseVar = New System.Windows.Forms.PictureBox
        Me.pictBoxReadyOnly = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorEditGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorDisplaySelectedGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorInsertGrob = New System.Windows.Forms.PictureBox
        Me.pictBoxInsertFile = New System.Windows.Forms.PictureBox
        Me.pictBoxFind = New System.Windows.Forms.PictureBox
        Me.pictBoxNewVar = New System.Windows.Forms.PictureBox
        Me.pictBoxOpenVar = New System.Windows.Forms.PictureBox
        Me.pictBoxSaveVar = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorPaste = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorCopy = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorCut = New System.Windows.Forms.PictureBox
        Me.pictBoxSaveAllVars = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorSelPoint = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorDrawLineBox = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorPaintBlankBox = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorUndo = New System.Windows.Forms.PictureBox
        Me.pictBoxVarEditorRedo = New System.Windows.Forms.PictureBox
        Me.pictBoxShowSCBar = New System.Windows.Forms.PictureBox
        Me.tabVarEditor = New System.Windows.Forms.TabControl
        Me.groupBoxSpecialCharacters = New System.Windows.Forms.GroupBox
        Me.pictBoxHideSCBar = New System.Windows.Forms.PictureBox
        Me.pictBoxSC247 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC216 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC215 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC187 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC181 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC176 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC171 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC159 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC157 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC156 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC155 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC154 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC153 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC152 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC151 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC150 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC149 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC148 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC147 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC146 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC145 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC144 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC143 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC142 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC141 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC140 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC139 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC138 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC137 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC136 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC135 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC134 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC133 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC132 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC131 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC130 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC129 = New System.Windows.Forms.PictureBox
        Me.pictBoxSC128 = New System.Windows.Forms.PictureBox
        Me.pictBoxSCDisplayAscii = New System.Windows.Forms.PictureBox
        Me.pictBoxSCDisplaySym = New System.Windows.Forms.PictureBox
        Me.imgLstTabVarEditor = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialogHP4XVar = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialogHP4XVar = New System.Windows.Forms.SaveFileDialog
        Me.pictBoxProjectView = New System.Windows.Forms.PictureBox
        Me.panelView = New System.Windows.Forms.Panel
        Me.listViewDRADETIX2 = New System.Windows.Forms.ListView
        Me.imgLstView0 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgLstView = New System.Windows.Forms.ImageList(Me.components)
        Me.splitterDRADETIX2 = New System.Windows.Forms.Splitter
        Me.treeViewDRADETIX2 = New System.Windows.Forms.TreeView
        Me.lblListView = New System.Windows.Forms.Label
        Me.pictBoxDownloadProjView = New System.Windows.Forms.PictureBox
        Me.pictBoxDownloadFileView = New System.Windows.Forms.PictureBox
        Me.pictBoxFromToCalcView = New System.Windows.Forms.PictureBox
        Me.pictBoxViewVarEditor = New System.Windows.Forms.PictureBox
        Me.pictBoxViewGrobEditor = New System.Windows.Forms.PictureBox
        Me.panelProject = New System.Windows.Forms.Panel
        Me.PictBoxHelpDoc = New System.Windows.Forms.PictureBox
        Me.panelRecentProjects = New System.Windows.Forms.Panel
        Me.groupBoxProject = New System.Windows.Forms.GroupBox
        Me.pictBoxSetSendVarOption = New System.Windows.Forms.PictureBox
        Me.pictBoxSaveProject = New System.Windows.Forms.PictureBox
        Me.pictBoxPrjGrobsPort = New System.Windows.Forms.PictureBox
        Me.pictBoxCloseAllPrjVars = New System.Windows.Forms.PictureBox
        Me.pictBoxOpenAllVar = New System.Windows.Forms.PictureBox
        Me.pictBoxRemoveVar = New System.Windows.Forms.PictureBox
        Me.pictBoxAddVar = New System.Windows.Forms.PictureBox
        Me.lblPrjLastSent = New System.Windows.Forms.Label
        Me.lblProjectName = New System.Windows.Forms.Label
        Me.treeViewProject = New System.Windows.Forms.TreeView
        Me.imgLstSaveProject = New System.Windows.Forms.ImageList(Me.components)
        Me.lblViewType = New System.Windows.Forms.Label
        Me.timerdradetix2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblRecentProjects = New System.Windows.Forms.Label
        Me.imgLstRecentProjects = New System.Windows.Forms.ImageList(Me.components)
        Me.pictBoxRegister = New System.Windows.Forms.PictureBox
        Me.FontDialogHP4XVar = New System.Windows.Forms.FontDialog
        Me.ColorDialogDRADETIX2 = New System.Windows.Forms.ColorDialog
        Me.PictureBoxWWW = New System.Windows.Forms.PictureBox
        CType(Me.pictBoxSaveGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxGrobPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxOpenGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxClearGrobWS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxCutGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxCopyGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxPasteGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxPenPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSelectedRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxGrobPen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxMergeMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxGrobCenterMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxGrobPenWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxCharSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSelectPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxDrawLineBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxCenterGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxMoveGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxPickUpGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxGrobToolBox.SuspendLayout()
        CType(Me.PictureBoxPickColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxColorEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxChangeSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxPixelColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxChangeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxGrobWorkSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelGrobEditor.SuspendLayout()
        Me.panelVarEditor.SuspendLayout()
        Me.groupBoxVarEditorTool.SuspendLayout()
        CType(Me.pictBoxLabelsCodeToTool, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxInsertKeyLabelsOffCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxInsertKeyLabelsCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorInsertColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxCloseAllVars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxCloseVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxReadyOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorEditGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorDisplaySelectedGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorInsertGrob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxInsertFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxNewVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxOpenVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSaveVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorPaste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSaveAllVars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorSelPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorDrawLineBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorPaintBlankBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorUndo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxVarEditorRedo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxShowSCBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxSpecialCharacters.SuspendLayout()
        CType(Me.pictBoxHideSCBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC247, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC216, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC215, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC187, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC181, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC176, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC171, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC159, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC157, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC156, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC155, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC154, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC153, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC152, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC151, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC150, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC149, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC148, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC147, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC146, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC145, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC144, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC143, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC142, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC141, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC140, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC139, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC138, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC137, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC136, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC134, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC133, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC132, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC131, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC130, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC129, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSC128, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSCDisplayAscii, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSCDisplaySym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxProjectView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelView.SuspendLayout()
        CType(Me.pictBoxDownloadProjView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxDownloadFileView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxFromToCalcView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxViewVarEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxViewGrobEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelProject.SuspendLayout()
        CType(Me.PictBoxHelpDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxProject.SuspendLayout()
        CType(Me.pictBoxSetSendVarOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxSaveProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxPrjGrobsPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxCloseAllPrjVars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxOpenAllVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxRemoveVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxAddVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBoxRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxWWW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem8, Me.MenuItem15, Me.MenuItem2, Me.MenuItem17, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemNewProject, Me.menuItemOpenProject, Me.menuItemSaveProject, Me.menuItemSaveProjectAs, Me.menuItemRecentProjects, Me.menuClearRecentProjectsHistory, Me.MenuItem4, Me.menuItemNewVar, Me.menuItemOpenVar, Me.menuItemSaveVar, Me.menuItemSaveVarAs, Me.menuItemCloseVariable, Me.menuItemCloseAllVars, Me.MenuItem5, Me.menuItemAddItem, Me.menuItemRemoveItem, Me.MenuItem6, Me.menuItemExit})
        Me.MenuItem1.Text = "&File"
        '
        'menuItemNewProject
        '
        Me.menuItemNewProject.Index = 0
        Me.menuItemNewProject.Text = "&New Project"
        '
        'menuItemOpenProject
        '
        Me.menuItemOpenProject.Index = 1
        Me.menuItemOpenProject.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.menuItemOpenProject.Text = "&Open Project..."
        '
        'menuItemSaveProject
        '
        Me.menuItemSaveProject.Index = 2
        Me.menuItemSaveProject.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.menuItemSaveProject.Text = "&Save Project"
        '
        'menuItemSaveProjectAs
        '
        Me.menuItemSaveProjectAs.Index = 3
        Me.menuItemSaveProjectAs.Text = "Save Project &As..."
        '
        'menuItemRecentProjects
        '
        Me.menuItemRecentProjects.Index = 4
        Me.menuItemRecentProjects.Text = "Recent &Projects"
        '
        'menuClearRecentProjectsHistory
        '
        Me.menuClearRecentProjectsHistory.Index = 5
        Me.menuClearRecentProjectsHistory.Text = "&Clear Recent Projects History..."
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.Text = "-"
        '
        'menuItemNewVar
        '
        Me.menuItemNewVar.Index = 7
        Me.menuItemNewVar.Text = "New &Variable"
        '
        'menuItemOpenVar
        '
        Me.menuItemOpenVar.Index = 8
        Me.menuItemOpenVar.Text = "Op&en Variable..."
        '
        'menuItemSaveVar
        '
        Me.menuItemSaveVar.Index = 9
        Me.menuItemSaveVar.Text = "Save Var&iable"
        '
        'menuItemSaveVarAs
        '
        Me.menuItemSaveVarAs.Index = 10
        Me.menuItemSaveVarAs.Text = "Save Variab&le As..."
        '
        'menuItemCloseVariable
        '
        Me.menuItemCloseVariable.Index = 11
        Me.menuItemCloseVariable.Text = "&Close Variable"
        '
        'menuItemCloseAllVars
        '
        Me.menuItemCloseAllVars.Index = 12
        Me.menuItemCloseAllVars.Text = "Close &All Variables"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 13
        Me.MenuItem5.Text = "-"
        '
        'menuItemAddItem
        '
        Me.menuItemAddItem.Index = 14
        Me.menuItemAddItem.Text = "&Add Item..."
        '
        'menuItemRemoveItem
        '
        Me.menuItemRemoveItem.Index = 15
        Me.menuItemRemoveItem.Text = "Re&move Item"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 16
        Me.MenuItem6.Text = "-"
        '
        'menuItemExit
        '
        Me.menuItemExit.Index = 17
        Me.menuItemExit.Text = "E&xit"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemReadOnly, Me.menuItemInsertFile, Me.menuItemVarEditorInsertTimeDate, Me.MenuItem7, Me.menuItemVarEditorCut, Me.menuItemVarEditorCopy, Me.menuItemVarEditorPaste, Me.MenuItem9, Me.menuItemVarEditorUndo, Me.menuItemVarEditorRedo, Me.MenuItem10, Me.menuItemFind, Me.menuItemFindNext, Me.MenuItem11, Me.menuItemVarEditorInsertSelPoint, Me.menuItemVarEditorDrawLineBox, Me.menuItemVarEditorPaintBlankBox, Me.menuItemInsertGrob, Me.MenuItem14, Me.menuItemDisplaySelectedGrob, Me.menuItemEditGrob})
        Me.MenuItem8.Text = "&Edit"
        '
        'menuItemReadOnly
        '
        Me.menuItemReadOnly.Index = 0
        Me.menuItemReadOnly.Text = "&Read Only"
        '
        'menuItemInsertFile
        '
        Me.menuItemInsertFile.Index = 1
        Me.menuItemInsertFile.Text = "Insert &File"
        '
        'menuItemVarEditorInsertTimeDate
        '
        Me.menuItemVarEditorInsertTimeDate.Index = 2
        Me.menuItemVarEditorInsertTimeDate.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.menuItemVarEditorInsertTimeDate.Text = "Insert &Time/Date"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.Text = "-"
        '
        'menuItemVarEditorCut
        '
        Me.menuItemVarEditorCut.Index = 4
        Me.menuItemVarEditorCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.menuItemVarEditorCut.Text = "Cu&t"
        '
        'menuItemVarEditorCopy
        '
        Me.menuItemVarEditorCopy.Index = 5
        Me.menuItemVarEditorCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.menuItemVarEditorCopy.Text = "&Copy"
        '
        'menuItemVarEditorPaste
        '
        Me.menuItemVarEditorPaste.Index = 6
        Me.menuItemVarEditorPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.menuItemVarEditorPaste.Text = "&Paste"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 7
        Me.MenuItem9.Text = "-"
        '
        'menuItemVarEditorUndo
        '
        Me.menuItemVarEditorUndo.Index = 8
        Me.menuItemVarEditorUndo.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.menuItemVarEditorUndo.Text = "&Undo"
        '
        'menuItemVarEditorRedo
        '
        Me.menuItemVarEditorRedo.Index = 9
        Me.menuItemVarEditorRedo.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftZ
        Me.menuItemVarEditorRedo.Text = "&Redo"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 10
        Me.MenuItem10.Text = "-"
        '
        'menuItemFind
        '
        Me.menuItemFind.Index = 11
        Me.menuItemFind.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.menuItemFind.Text = "&Find..."
        '
        'menuItemFindNext
        '
        Me.menuItemFindNext.Index = 12
        Me.menuItemFindNext.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.menuItemFindNext.Text = "Find &Next"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 13
        Me.MenuItem11.Text = "-"
        '
        'menuItemVarEditorInsertSelPoint
        '
        Me.menuItemVarEditorInsertSelPoint.Index = 14
        Me.menuItemVarEditorInsertSelPoint.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.menuItemVarEditorInsertSelPoint.Text = "Insert &Select Point"
        '
        'menuItemVarEditorDrawLineBox
        '
        Me.menuItemVarEditorDrawLineBox.Index = 15
        Me.menuItemVarEditorDrawLineBox.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.menuItemVarEditorDrawLineBox.Text = "&Draw Line/Box"
        '
        'menuItemVarEditorPaintBlankBox
        '
        Me.menuItemVarEditorPaintBlankBox.Index = 16
        Me.menuItemVarEditorPaintBlankBox.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        Me.menuItemVarEditorPaintBlankBox.Text = "Paint &Blank Box"
        '
        'menuItemInsertGrob
        '
        Me.menuItemInsertGrob.Index = 17
        Me.menuItemInsertGrob.Text = "Insert &Grob Code"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 18
        Me.MenuItem14.Text = "Insert Current Pen &Color Code"
        '
        'menuItemDisplaySelectedGrob
        '
        Me.menuItemDisplaySelectedGrob.Index = 19
        Me.menuItemDisplaySelectedGrob.Text = "&Display Selected Grob"
        '
        'menuItemEditGrob
        '
        Me.menuItemEditGrob.Index = 20
        Me.menuItemEditGrob.Text = "&Edit Grob"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemViewProject, Me.menuItemViewDownload, Me.menuItemViewDownloadFromCalculator, Me.MenuItem13, Me.menuItemViewVarEditor, Me.menuItemViewGrobEditor, Me.menuItemVarEditorFont})
        Me.MenuItem15.Text = "&View"
        '
        'menuItemViewProject
        '
        Me.menuItemViewProject.Index = 0
        Me.menuItemViewProject.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.menuItemViewProject.Text = "&Project"
        '
        'menuItemViewDownload
        '
        Me.menuItemViewDownload.Index = 1
        Me.menuItemViewDownload.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemViewDownloadFile, Me.menuItemViewDownloadProject})
        Me.menuItemViewDownload.Text = "&Download"
        '
        'menuItemViewDownloadFile
        '
        Me.menuItemViewDownloadFile.Index = 0
        Me.menuItemViewDownloadFile.Text = "&File"
        '
        'menuItemViewDownloadProject
        '
        Me.menuItemViewDownloadProject.Index = 1
        Me.menuItemViewDownloadProject.Text = "&Project"
        '
        'menuItemViewDownloadFromCalculator
        '
        Me.menuItemViewDownloadFromCalculator.Index = 2
        Me.menuItemViewDownloadFromCalculator.Text = "&Calculator"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        Me.MenuItem13.Text = "-"
        '
        'menuItemViewVarEditor
        '
        Me.menuItemViewVarEditor.Index = 4
        Me.menuItemViewVarEditor.Text = "&Variable Editor"
        '
        'menuItemViewGrobEditor
        '
        Me.menuItemViewGrobEditor.Index = 5
        Me.menuItemViewGrobEditor.Text = "&Grob Editor"
        '
        'menuItemVarEditorFont
        '
        Me.menuItemVarEditorFont.Index = 6
        Me.menuItemVarEditorFont.Text = "Change Variable Editor &Font"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemCutGrob, Me.menuItemCopyGrob, Me.menuItemPasteGrob, Me.menuItemClearWorkSpace, Me.menuItemSelectPoint, Me.menuItemSelectRegion, Me.menuItemMoveGrob, Me.menuItemCenterGrob, Me.menuItemDrawLineBox, Me.menuItemOpenGrob, Me.menuItemSaveGrob})
        Me.MenuItem2.Text = "&GROB Editor"
        '
        'menuItemCutGrob
        '
        Me.menuItemCutGrob.Index = 0
        Me.menuItemCutGrob.Text = "Cu&t GROB"
        '
        'menuItemCopyGrob
        '
        Me.menuItemCopyGrob.Index = 1
        Me.menuItemCopyGrob.Text = "&Copy GROB"
        '
        'menuItemPasteGrob
        '
        Me.menuItemPasteGrob.Index = 2
        Me.menuItemPasteGrob.Text = "&Paste GROB"
        '
        'menuItemClearWorkSpace
        '
        Me.menuItemClearWorkSpace.Index = 3
        Me.menuItemClearWorkSpace.Text = "Clear &Work Space"
        '
        'menuItemSelectPoint
        '
        Me.menuItemSelectPoint.Index = 4
        Me.menuItemSelectPoint.Text = "Select &Point"
        '
        'menuItemSelectRegion
        '
        Me.menuItemSelectRegion.Index = 5
        Me.menuItemSelectRegion.Text = "Select &Region"
        '
        'menuItemMoveGrob
        '
        Me.menuItemMoveGrob.Index = 6
        Me.menuItemMoveGrob.Text = "&Move GROB"
        '
        'menuItemCenterGrob
        '
        Me.menuItemCenterGrob.Index = 7
        Me.menuItemCenterGrob.Text = "&Center GROB"
        '
        'menuItemDrawLineBox
        '
        Me.menuItemDrawLineBox.Index = 8
        Me.menuItemDrawLineBox.Text = "&Draw Line/Box"
        '
        'menuItemOpenGrob
        '
        Me.menuItemOpenGrob.Index = 9
        Me.menuItemOpenGrob.Text = "&Open GROB"
        '
        'menuItemSaveGrob
        '
        Me.menuItemSaveGrob.Index = 10
        Me.menuItemSaveGrob.Text = "&Save GROB"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 4
        Me.MenuItem17.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem18, Me.MenuItem12, Me.MenuItem19})
        Me.MenuItem17.Text = "&Tools"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 0
        Me.MenuItem18.Text = "Command/Function &List"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "-"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 2
        Me.MenuItem19.Text = "UCalc &Key Labels Designer"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemHelp, Me.menuItemRegister, Me.menuItemAbout, Me.menuItemWWW})
        Me.MenuItem3.Text = "&Help"
        '
        'menuItemHelp
        '
        Me.menuItemHelp.Index = 0
        Me.menuItemHelp.Text = "UEdit &Help..."
        '
        'menuItemRegister
        '
        Me.menuItemRegister.Index = 1
        Me.menuItemRegister.Text = "Preview UEdit Advanced Edition"
        '
        'menuItemAbout
        '
        Me.menuItemAbout.Index = 2
        Me.menuItemAbout.Text = "About UEdit"
        '
        'menuItemWWW
        '
        Me.menuItemWWW.Index = 3
        Me.menuItemWWW.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemWebSite})
        Me.menuItemWWW.Text = "World Wide Web"
        '
        'menuItemWebSite
        '
        Me.menuItemWebSite.Index = 0
        Me.menuItemWebSite.Text = "Download Free User-RPL Programs"
        '
        'pictBoxSaveGrob
        '
        Me.pictBoxSaveGrob.Image = CType(resources.GetObject("pictBoxSaveGrob.Image"), System.Drawing.Image)
        Me.pictBoxSaveGrob.Location = New System.Drawing.Point(8, 24)
        Me.pictBoxSaveGrob.Name = "pictBoxSaveGrob"
        Me.pictBoxSaveGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxSaveGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxSaveGrob.TabIndex = 0
        Me.pictBoxSaveGrob.TabStop = False
        Me.pictBoxSaveGrob.Tag = ""
        '
        'pictBoxGrobPreview
        '
        Me.pictBoxGrobPreview.BackColor = System.Drawing.Color.White
        Me.pictBoxGrobPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictBoxGrobPreview.Location = New System.Drawing.Point(112, 40)
        Me.pictBoxGrobPreview.Name = "pictBoxGrobPreview"
        Me.pictBoxGrobPreview.Size = New System.Drawing.Size(135, 68)
        Me.pictBoxGrobPreview.TabIndex = 1
        Me.pictBoxGrobPreview.TabStop = False
        '
        'lblGrobPreview
        '
        Me.lblGrobPreview.Location = New System.Drawing.Point(112, 16)
        Me.lblGrobPreview.Name = "lblGrobPreview"
        Me.lblGrobPreview.Size = New System.Drawing.Size(112, 16)
        Me.lblGrobPreview.TabIndex = 2
        Me.lblGrobPreview.Text = "GROB Preview"
        '
        'pictBoxOpenGrob
        '
        Me.pictBoxOpenGrob.Image = CType(resources.GetObject("pictBoxOpenGrob.Image"), System.Drawing.Image)
        Me.pictBoxOpenGrob.Location = New System.Drawing.Point(40, 24)
        Me.pictBoxOpenGrob.Name = "pictBoxOpenGrob"
        Me.pictBoxOpenGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxOpenGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxOpenGrob.TabIndex = 3
        Me.pictBoxOpenGrob.TabStop = False
        '
        'pictBoxClearGrobWS
        '
        Me.pictBoxClearGrobWS.Image = CType(resources.GetObject("pictBoxClearGrobWS.Image"), System.Drawing.Image)
        Me.pictBoxClearGrobWS.Location = New System.Drawing.Point(72, 24)
        Me.pictBoxClearGrobWS.Name = "pictBoxClearGrobWS"
        Me.pictBoxClearGrobWS.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxClearGrobWS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxClearGrobWS.TabIndex = 4
        Me.pictBoxClearGrobWS.TabStop = False
        '
        'pictBoxCutGrob
        '
        Me.pictBoxCutGrob.Image = CType(resources.GetObject("pictBoxCutGrob.Image"), System.Drawing.Image)
        Me.pictBoxCutGrob.Location = New System.Drawing.Point(104, 24)
        Me.pictBoxCutGrob.Name = "pictBoxCutGrob"
        Me.pictBoxCutGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxCutGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxCutGrob.TabIndex = 5
        Me.pictBoxCutGrob.TabStop = False
        '
        'pictBoxCopyGrob
        '
        Me.pictBoxCopyGrob.Image = CType(resources.GetObject("pictBoxCopyGrob.Image"), System.Drawing.Image)
        Me.pictBoxCopyGrob.Location = New System.Drawing.Point(136, 24)
        Me.pictBoxCopyGrob.Name = "pictBoxCopyGrob"
        Me.pictBoxCopyGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxCopyGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxCopyGrob.TabIndex = 6
        Me.pictBoxCopyGrob.TabStop = False
        '
        'pictBoxPasteGrob
        '
        Me.pictBoxPasteGrob.Image = CType(resources.GetObject("pictBoxPasteGrob.Image"), System.Drawing.Image)
        Me.pictBoxPasteGrob.Location = New System.Drawing.Point(168, 24)
        Me.pictBoxPasteGrob.Name = "pictBoxPasteGrob"
        Me.pictBoxPasteGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxPasteGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxPasteGrob.TabIndex = 7
        Me.pictBoxPasteGrob.TabStop = False
        '
        'pictBoxPenPosition
        '
        Me.pictBoxPenPosition.Image = CType(resources.GetObject("pictBoxPenPosition.Image"), System.Drawing.Image)
        Me.pictBoxPenPosition.Location = New System.Drawing.Point(300, 205)
        Me.pictBoxPenPosition.Name = "pictBoxPenPosition"
        Me.pictBoxPenPosition.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxPenPosition.TabIndex = 8
        Me.pictBoxPenPosition.TabStop = False
        '
        'pictBoxSelectedRegion
        '
        Me.pictBoxSelectedRegion.Image = CType(resources.GetObject("pictBoxSelectedRegion.Image"), System.Drawing.Image)
        Me.pictBoxSelectedRegion.Location = New System.Drawing.Point(484, 205)
        Me.pictBoxSelectedRegion.Name = "pictBoxSelectedRegion"
        Me.pictBoxSelectedRegion.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSelectedRegion.TabIndex = 9
        Me.pictBoxSelectedRegion.TabStop = False
        '
        'pictBoxGrobPen
        '
        Me.pictBoxGrobPen.Image = CType(resources.GetObject("pictBoxGrobPen.Image"), System.Drawing.Image)
        Me.pictBoxGrobPen.Location = New System.Drawing.Point(168, 56)
        Me.pictBoxGrobPen.Name = "pictBoxGrobPen"
        Me.pictBoxGrobPen.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxGrobPen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxGrobPen.TabIndex = 10
        Me.pictBoxGrobPen.TabStop = False
        Me.pictBoxGrobPen.Tag = ""
        '
        'pictBoxMergeMode
        '
        Me.pictBoxMergeMode.Image = CType(resources.GetObject("pictBoxMergeMode.Image"), System.Drawing.Image)
        Me.pictBoxMergeMode.Location = New System.Drawing.Point(40, 56)
        Me.pictBoxMergeMode.Name = "pictBoxMergeMode"
        Me.pictBoxMergeMode.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxMergeMode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxMergeMode.TabIndex = 11
        Me.pictBoxMergeMode.TabStop = False
        Me.pictBoxMergeMode.Tag = ""
        '
        'pictBoxGrobCenterMode
        '
        Me.pictBoxGrobCenterMode.Image = CType(resources.GetObject("pictBoxGrobCenterMode.Image"), System.Drawing.Image)
        Me.pictBoxGrobCenterMode.Location = New System.Drawing.Point(72, 56)
        Me.pictBoxGrobCenterMode.Name = "pictBoxGrobCenterMode"
        Me.pictBoxGrobCenterMode.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxGrobCenterMode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxGrobCenterMode.TabIndex = 12
        Me.pictBoxGrobCenterMode.TabStop = False
        Me.pictBoxGrobCenterMode.Tag = ""
        '
        'pictBoxGrobPenWidth
        '
        Me.pictBoxGrobPenWidth.Image = CType(resources.GetObject("pictBoxGrobPenWidth.Image"), System.Drawing.Image)
        Me.pictBoxGrobPenWidth.Location = New System.Drawing.Point(8, 56)
        Me.pictBoxGrobPenWidth.Name = "pictBoxGrobPenWidth"
        Me.pictBoxGrobPenWidth.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxGrobPenWidth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxGrobPenWidth.TabIndex = 13
        Me.pictBoxGrobPenWidth.TabStop = False
        Me.pictBoxGrobPenWidth.Tag = ""
        '
        'pictBoxCharSize
        '
        Me.pictBoxCharSize.Image = CType(resources.GetObject("pictBoxCharSize.Image"), System.Drawing.Image)
        Me.pictBoxCharSize.Location = New System.Drawing.Point(104, 56)
        Me.pictBoxCharSize.Name = "pictBoxCharSize"
        Me.pictBoxCharSize.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxCharSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxCharSize.TabIndex = 14
        Me.pictBoxCharSize.TabStop = False
        Me.pictBoxCharSize.Tag = ""
        '
        'pictBoxSelectPoint
        '
        Me.pictBoxSelectPoint.Image = CType(resources.GetObject("pictBoxSelectPoint.Image"), System.Drawing.Image)
        Me.pictBoxSelectPoint.Location = New System.Drawing.Point(136, 56)
        Me.pictBoxSelectPoint.Name = "pictBoxSelectPoint"
        Me.pictBoxSelectPoint.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxSelectPoint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxSelectPoint.TabIndex = 15
        Me.pictBoxSelectPoint.TabStop = False
        Me.pictBoxSelectPoint.Tag = ""
        '
        'pictBoxDrawLineBox
        '
        Me.pictBoxDrawLineBox.Image = CType(resources.GetObject("pictBoxDrawLineBox.Image"), System.Drawing.Image)
        Me.pictBoxDrawLineBox.Location = New System.Drawing.Point(72, 88)
        Me.pictBoxDrawLineBox.Name = "pictBoxDrawLineBox"
        Me.pictBoxDrawLineBox.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxDrawLineBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxDrawLineBox.TabIndex = 16
        Me.pictBoxDrawLineBox.TabStop = False
        Me.pictBoxDrawLineBox.Tag = ""
        '
        'pictBoxCenterGrob
        '
        Me.pictBoxCenterGrob.Image = CType(resources.GetObject("pictBoxCenterGrob.Image"), System.Drawing.Image)
        Me.pictBoxCenterGrob.Location = New System.Drawing.Point(104, 88)
        Me.pictBoxCenterGrob.Name = "pictBoxCenterGrob"
        Me.pictBoxCenterGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxCenterGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxCenterGrob.TabIndex = 17
        Me.pictBoxCenterGrob.TabStop = False
        Me.pictBoxCenterGrob.Tag = ""
        '
        'pictBoxMoveGrob
        '
        Me.pictBoxMoveGrob.Image = CType(resources.GetObject("pictBoxMoveGrob.Image"), System.Drawing.Image)
        Me.pictBoxMoveGrob.Location = New System.Drawing.Point(136, 88)
        Me.pictBoxMoveGrob.Name = "pictBoxMoveGrob"
        Me.pictBoxMoveGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxMoveGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxMoveGrob.TabIndex = 18
        Me.pictBoxMoveGrob.TabStop = False
        Me.pictBoxMoveGrob.Tag = ""
        '
        'pictBoxPickUpGrob
        '
        Me.pictBoxPickUpGrob.Image = CType(resources.GetObject("pictBoxPickUpGrob.Image"), System.Drawing.Image)
        Me.pictBoxPickUpGrob.Location = New System.Drawing.Point(168, 88)
        Me.pictBoxPickUpGrob.Name = "pictBoxPickUpGrob"
        Me.pictBoxPickUpGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxPickUpGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxPickUpGrob.TabIndex = 19
        Me.pictBoxPickUpGrob.TabStop = False
        Me.pictBoxPickUpGrob.Tag = ""
        '
        'groupBoxGrobToolBox
        '
        Me.groupBoxGrobToolBox.Controls.Add(Me.PictureBoxPickColor)
        Me.groupBoxGrobToolBox.Controls.Add(Me.PictureBoxColorEdit)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxChangeSize)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxPixelColor)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxDrawLineBox)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxOpenGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxMergeMode)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxGrobCenterMode)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxCenterGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxGrobPenWidth)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxSelectPoint)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxPickUpGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxCutGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxMoveGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxGrobPen)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxSaveGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxPasteGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxCopyGrob)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxClearGrobWS)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxChangeColor)
        Me.groupBoxGrobToolBox.Controls.Add(Me.pictBoxCharSize)
        Me.groupBoxGrobToolBox.Location = New System.Drawing.Point(440, 16)
        Me.groupBoxGrobToolBox.Name = "groupBoxGrobToolBox"
        Me.groupBoxGrobToolBox.Size = New System.Drawing.Size(200, 152)
        Me.groupBoxGrobToolBox.TabIndex = 20
        Me.groupBoxGrobToolBox.TabStop = False
        Me.groupBoxGrobToolBox.Text = "GROB Tool Box"
        '
        'PictureBoxPickColor
        '
        Me.PictureBoxPickColor.Image = CType(resources.GetObject("PictureBoxPickColor.Image"), System.Drawing.Image)
        Me.PictureBoxPickColor.Location = New System.Drawing.Point(72, 120)
        Me.PictureBoxPickColor.Name = "PictureBoxPickColor"
        Me.PictureBoxPickColor.Size = New System.Drawing.Size(24, 24)
        Me.PictureBoxPickColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxPickColor.TabIndex = 28
        Me.PictureBoxPickColor.TabStop = False
        Me.PictureBoxPickColor.Tag = ""
        '
        'PictureBoxColorEdit
        '
        Me.PictureBoxColorEdit.Image = CType(resources.GetObject("PictureBoxColorEdit.Image"), System.Drawing.Image)
        Me.PictureBoxColorEdit.Location = New System.Drawing.Point(40, 120)
        Me.PictureBoxColorEdit.Name = "PictureBoxColorEdit"
        Me.PictureBoxColorEdit.Size = New System.Drawing.Size(24, 24)
        Me.PictureBoxColorEdit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxColorEdit.TabIndex = 27
        Me.PictureBoxColorEdit.TabStop = False
        Me.PictureBoxColorEdit.Tag = ""
        '
        'pictBoxChangeSize
        '
        Me.pictBoxChangeSize.Image = CType(resources.GetObject("pictBoxChangeSize.Image"), System.Drawing.Image)
        Me.pictBoxChangeSize.Location = New System.Drawing.Point(8, 120)
        Me.pictBoxChangeSize.Name = "pictBoxChangeSize"
        Me.pictBoxChangeSize.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxChangeSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxChangeSize.TabIndex = 25
        Me.pictBoxChangeSize.TabStop = False
        Me.pictBoxChangeSize.Tag = ""
        '
        'pictBoxPixelColor
        '
        Me.pictBoxPixelColor.Image = CType(resources.GetObject("pictBoxPixelColor.Image"), System.Drawing.Image)
        Me.pictBoxPixelColor.Location = New System.Drawing.Point(40, 88)
        Me.pictBoxPixelColor.Name = "pictBoxPixelColor"
        Me.pictBoxPixelColor.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxPixelColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxPixelColor.TabIndex = 20
        Me.pictBoxPixelColor.TabStop = False
        Me.pictBoxPixelColor.Tag = ""
        '
        'pictBoxChangeColor
        '
        Me.pictBoxChangeColor.Image = CType(resources.GetObject("pictBoxChangeColor.Image"), System.Drawing.Image)
        Me.pictBoxChangeColor.Location = New System.Drawing.Point(8, 88)
        Me.pictBoxChangeColor.Name = "pictBoxChangeColor"
        Me.pictBoxChangeColor.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxChangeColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxChangeColor.TabIndex = 24
        Me.pictBoxChangeColor.TabStop = False
        Me.pictBoxChangeColor.Tag = ""
        '
        'pictBoxGrobWorkSpace
        '
        Me.pictBoxGrobWorkSpace.BackColor = System.Drawing.Color.White
        Me.pictBoxGrobWorkSpace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictBoxGrobWorkSpace.Location = New System.Drawing.Point(112, 224)
        Me.pictBoxGrobWorkSpace.Name = "pictBoxGrobWorkSpace"
        Me.pictBoxGrobWorkSpace.Size = New System.Drawing.Size(527, 242)
        Me.pictBoxGrobWorkSpace.TabIndex = 21
        Me.pictBoxGrobWorkSpace.TabStop = False
        '
        'imgLstGrobToolBox
        '
        Me.imgLstGrobToolBox.ImageStream = CType(resources.GetObject("imgLstGrobToolBox.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstGrobToolBox.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstGrobToolBox.Images.SetKeyName(0, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(1, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(2, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(3, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(4, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(5, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(6, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(7, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(8, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(9, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(10, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(11, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(12, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(13, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(14, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(15, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(16, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(17, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(18, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(19, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(20, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(21, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(22, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(23, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(24, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(25, "")
        Me.imgLstGrobToolBox.Images.SetKeyName(26, "pixelcolorEdit1.bmp")
        Me.imgLstGrobToolBox.Images.SetKeyName(27, "snip.bmp")
        Me.imgLstGrobToolBox.Images.SetKeyName(28, "snip1.bmp")
        '
        'lblCoordinates
        '
        Me.lblCoordinates.Location = New System.Drawing.Point(332, 205)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(120, 16)
        Me.lblCoordinates.TabIndex = 22
        '
        'lblDeltaxy
        '
        Me.lblDeltaxy.Location = New System.Drawing.Point(516, 205)
        Me.lblDeltaxy.Name = "lblDeltaxy"
        Me.lblDeltaxy.Size = New System.Drawing.Size(120, 16)
        Me.lblDeltaxy.TabIndex = 23
        '
        'panelGrobEditor
        '
        Me.panelGrobEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.panelGrobEditor.AutoScroll = True
        Me.panelGrobEditor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelGrobEditor.Controls.Add(Me.ButtonPixelColorEdit)
        Me.panelGrobEditor.Controls.Add(Me.lblGrobPreview)
        Me.panelGrobEditor.Controls.Add(Me.pictBoxGrobPreview)
        Me.panelGrobEditor.Controls.Add(Me.pictBoxGrobWorkSpace)
        Me.panelGrobEditor.Controls.Add(Me.groupBoxGrobToolBox)
        Me.panelGrobEditor.Controls.Add(Me.lblCoordinates)
        Me.panelGrobEditor.Controls.Add(Me.lblDeltaxy)
        Me.panelGrobEditor.Controls.Add(Me.pictBoxSelectedRegion)
        Me.panelGrobEditor.Controls.Add(Me.pictBoxPenPosition)
        Me.panelGrobEditor.Location = New System.Drawing.Point(0, 224)
        Me.panelGrobEditor.Name = "panelGrobEditor"
        Me.panelGrobEditor.Size = New System.Drawing.Size(752, 471)
        Me.panelGrobEditor.TabIndex = 24
        '
        'ButtonPixelColorEdit
        '
        Me.ButtonPixelColorEdit.BackColor = System.Drawing.Color.Black
        Me.ButtonPixelColorEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPixelColorEdit.Location = New System.Drawing.Point(112, 211)
        Me.ButtonPixelColorEdit.Name = "ButtonPixelColorEdit"
        Me.ButtonPixelColorEdit.Size = New System.Drawing.Size(47, 10)
        Me.ButtonPixelColorEdit.TabIndex = 26
        Me.ButtonPixelColorEdit.UseVisualStyleBackColor = False
        '
        'panelVarEditor
        '
        Me.panelVarEditor.AllowDrop = True
        Me.panelVarEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelVarEditor.AutoScroll = True
        Me.panelVarEditor.Controls.Add(Me.groupBoxVarEditorTool)
        Me.panelVarEditor.Controls.Add(Me.tabVarEditor)
        Me.panelVarEditor.Controls.Add(Me.groupBoxSpecialCharacters)
        Me.panelVarEditor.Location = New System.Drawing.Point(0, 224)
        Me.panelVarEditor.Name = "panelVarEditor"
        Me.panelVarEditor.Size = New System.Drawing.Size(752, 495)
        Me.panelVarEditor.TabIndex = 25
        '
        'groupBoxVarEditorTool
        '
        Me.groupBoxVarEditorTool.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxLabelsCodeToTool)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxInsertKeyLabelsOffCode)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxInsertKeyLabelsCode)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorInsertColor)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarFont)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxCloseAllVars)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxCloseVar)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxReadyOnly)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorEditGrob)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorDisplaySelectedGrob)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorInsertGrob)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxInsertFile)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxFind)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxNewVar)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxOpenVar)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxSaveVar)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorPaste)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorCopy)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorCut)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxSaveAllVars)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorSelPoint)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorDrawLineBox)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorPaintBlankBox)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorUndo)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxVarEditorRedo)
        Me.groupBoxVarEditorTool.Controls.Add(Me.pictBoxShowSCBar)
        Me.groupBoxVarEditorTool.Location = New System.Drawing.Point(8, 8)
        Me.groupBoxVarEditorTool.Name = "groupBoxVarEditorTool"
        Me.groupBoxVarEditorTool.Size = New System.Drawing.Size(736, 40)
        Me.groupBoxVarEditorTool.TabIndex = 28
        Me.groupBoxVarEditorTool.TabStop = False
        '
        'pictBoxLabelsCodeToTool
        '
        Me.pictBoxLabelsCodeToTool.Image = CType(resources.GetObject("pictBoxLabelsCodeToTool.Image"), System.Drawing.Image)
        Me.pictBoxLabelsCodeToTool.Location = New System.Drawing.Point(563, 8)
        Me.pictBoxLabelsCodeToTool.Name = "pictBoxLabelsCodeToTool"
        Me.pictBoxLabelsCodeToTool.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxLabelsCodeToTool.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxLabelsCodeToTool.TabIndex = 47
        Me.pictBoxLabelsCodeToTool.TabStop = False
        '
        'pictBoxInsertKeyLabelsOffCode
        '
        Me.pictBoxInsertKeyLabelsOffCode.Image = CType(resources.GetObject("pictBoxInsertKeyLabelsOffCode.Image"), System.Drawing.Image)
        Me.pictBoxInsertKeyLabelsOffCode.Location = New System.Drawing.Point(533, 8)
        Me.pictBoxInsertKeyLabelsOffCode.Name = "pictBoxInsertKeyLabelsOffCode"
        Me.pictBoxInsertKeyLabelsOffCode.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxInsertKeyLabelsOffCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxInsertKeyLabelsOffCode.TabIndex = 46
        Me.pictBoxInsertKeyLabelsOffCode.TabStop = False
        '
        'pictBoxInsertKeyLabelsCode
        '
        Me.pictBoxInsertKeyLabelsCode.Image = CType(resources.GetObject("pictBoxInsertKeyLabelsCode.Image"), System.Drawing.Image)
        Me.pictBoxInsertKeyLabelsCode.Location = New System.Drawing.Point(503, 8)
        Me.pictBoxInsertKeyLabelsCode.Name = "pictBoxInsertKeyLabelsCode"
        Me.pictBoxInsertKeyLabelsCode.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxInsertKeyLabelsCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxInsertKeyLabelsCode.TabIndex = 45
        Me.pictBoxInsertKeyLabelsCode.TabStop = False
        '
        'pictBoxVarEditorInsertColor
        '
        Me.pictBoxVarEditorInsertColor.Image = CType(resources.GetObject("pictBoxVarEditorInsertColor.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorInsertColor.Location = New System.Drawing.Point(473, 8)
        Me.pictBoxVarEditorInsertColor.Name = "pictBoxVarEditorInsertColor"
        Me.pictBoxVarEditorInsertColor.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorInsertColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorInsertColor.TabIndex = 44
        Me.pictBoxVarEditorInsertColor.TabStop = False
        '
        'pictBoxVarFont
        '
        Me.pictBoxVarFont.Image = CType(resources.GetObject("pictBoxVarFont.Image"), System.Drawing.Image)
        Me.pictBoxVarFont.Location = New System.Drawing.Point(623, 8)
        Me.pictBoxVarFont.Name = "pictBoxVarFont"
        Me.pictBoxVarFont.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarFont.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarFont.TabIndex = 43
        Me.pictBoxVarFont.TabStop = False
        '
        'pictBoxCloseAllVars
        '
        Me.pictBoxCloseAllVars.Image = CType(resources.GetObject("pictBoxCloseAllVars.Image"), System.Drawing.Image)
        Me.pictBoxCloseAllVars.Location = New System.Drawing.Point(136, 8)
        Me.pictBoxCloseAllVars.Name = "pictBoxCloseAllVars"
        Me.pictBoxCloseAllVars.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxCloseAllVars.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxCloseAllVars.TabIndex = 42
        Me.pictBoxCloseAllVars.TabStop = False
        '
        'pictBoxCloseVar
        '
        Me.pictBoxCloseVar.Image = CType(resources.GetObject("pictBoxCloseVar.Image"), System.Drawing.Image)
        Me.pictBoxCloseVar.Location = New System.Drawing.Point(112, 8)
        Me.pictBoxCloseVar.Name = "pictBoxCloseVar"
        Me.pictBoxCloseVar.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxCloseVar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxCloseVar.TabIndex = 41
        Me.pictBoxCloseVar.TabStop = False
        '
        'pictBoxReadyOnly
        '
        Me.pictBoxReadyOnly.Image = CType(resources.GetObject("pictBoxReadyOnly.Image"), System.Drawing.Image)
        Me.pictBoxReadyOnly.Location = New System.Drawing.Point(40, 8)
        Me.pictBoxReadyOnly.Name = "pictBoxReadyOnly"
        Me.pictBoxReadyOnly.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxReadyOnly.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxReadyOnly.TabIndex = 40
        Me.pictBoxReadyOnly.TabStop = False
        Me.pictBoxReadyOnly.Tag = ""
        '
        'pictBoxVarEditorEditGrob
        '
        Me.pictBoxVarEditorEditGrob.Image = CType(resources.GetObject("pictBoxVarEditorEditGrob.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorEditGrob.Location = New System.Drawing.Point(593, 8)
        Me.pictBoxVarEditorEditGrob.Name = "pictBoxVarEditorEditGrob"
        Me.pictBoxVarEditorEditGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorEditGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorEditGrob.TabIndex = 33
        Me.pictBoxVarEditorEditGrob.TabStop = False
        '
        'pictBoxVarEditorDisplaySelectedGrob
        '
        Me.pictBoxVarEditorDisplaySelectedGrob.Image = CType(resources.GetObject("pictBoxVarEditorDisplaySelectedGrob.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorDisplaySelectedGrob.Location = New System.Drawing.Point(448, 8)
        Me.pictBoxVarEditorDisplaySelectedGrob.Name = "pictBoxVarEditorDisplaySelectedGrob"
        Me.pictBoxVarEditorDisplaySelectedGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorDisplaySelectedGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorDisplaySelectedGrob.TabIndex = 32
        Me.pictBoxVarEditorDisplaySelectedGrob.TabStop = False
        '
        'pictBoxVarEditorInsertGrob
        '
        Me.pictBoxVarEditorInsertGrob.Image = CType(resources.GetObject("pictBoxVarEditorInsertGrob.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorInsertGrob.Location = New System.Drawing.Point(424, 8)
        Me.pictBoxVarEditorInsertGrob.Name = "pictBoxVarEditorInsertGrob"
        Me.pictBoxVarEditorInsertGrob.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorInsertGrob.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorInsertGrob.TabIndex = 31
        Me.pictBoxVarEditorInsertGrob.TabStop = False
        '
        'pictBoxInsertFile
        '
        Me.pictBoxInsertFile.Image = CType(resources.GetObject("pictBoxInsertFile.Image"), System.Drawing.Image)
        Me.pictBoxInsertFile.Location = New System.Drawing.Point(280, 8)
        Me.pictBoxInsertFile.Name = "pictBoxInsertFile"
        Me.pictBoxInsertFile.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxInsertFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxInsertFile.TabIndex = 30
        Me.pictBoxInsertFile.TabStop = False
        '
        'pictBoxFind
        '
        Me.pictBoxFind.Image = CType(resources.GetObject("pictBoxFind.Image"), System.Drawing.Image)
        Me.pictBoxFind.Location = New System.Drawing.Point(184, 8)
        Me.pictBoxFind.Name = "pictBoxFind"
        Me.pictBoxFind.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxFind.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxFind.TabIndex = 29
        Me.pictBoxFind.TabStop = False
        '
        'pictBoxNewVar
        '
        Me.pictBoxNewVar.Image = CType(resources.GetObject("pictBoxNewVar.Image"), System.Drawing.Image)
        Me.pictBoxNewVar.Location = New System.Drawing.Point(160, 8)
        Me.pictBoxNewVar.Name = "pictBoxNewVar"
        Me.pictBoxNewVar.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxNewVar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxNewVar.TabIndex = 11
        Me.pictBoxNewVar.TabStop = False
        '
        'pictBoxOpenVar
        '
        Me.pictBoxOpenVar.Image = CType(resources.GetObject("pictBoxOpenVar.Image"), System.Drawing.Image)
        Me.pictBoxOpenVar.Location = New System.Drawing.Point(88, 8)
        Me.pictBoxOpenVar.Name = "pictBoxOpenVar"
        Me.pictBoxOpenVar.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxOpenVar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxOpenVar.TabIndex = 10
        Me.pictBoxOpenVar.TabStop = False
        '
        'pictBoxSaveVar
        '
        Me.pictBoxSaveVar.Image = CType(resources.GetObject("pictBoxSaveVar.Image"), System.Drawing.Image)
        Me.pictBoxSaveVar.Location = New System.Drawing.Point(16, 8)
        Me.pictBoxSaveVar.Name = "pictBoxSaveVar"
        Me.pictBoxSaveVar.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxSaveVar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxSaveVar.TabIndex = 9
        Me.pictBoxSaveVar.TabStop = False
        Me.pictBoxSaveVar.Tag = ""
        '
        'pictBoxVarEditorPaste
        '
        Me.pictBoxVarEditorPaste.Image = CType(resources.GetObject("pictBoxVarEditorPaste.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorPaste.Location = New System.Drawing.Point(256, 8)
        Me.pictBoxVarEditorPaste.Name = "pictBoxVarEditorPaste"
        Me.pictBoxVarEditorPaste.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorPaste.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorPaste.TabIndex = 8
        Me.pictBoxVarEditorPaste.TabStop = False
        '
        'pictBoxVarEditorCopy
        '
        Me.pictBoxVarEditorCopy.Image = CType(resources.GetObject("pictBoxVarEditorCopy.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorCopy.Location = New System.Drawing.Point(232, 8)
        Me.pictBoxVarEditorCopy.Name = "pictBoxVarEditorCopy"
        Me.pictBoxVarEditorCopy.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorCopy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorCopy.TabIndex = 7
        Me.pictBoxVarEditorCopy.TabStop = False
        '
        'pictBoxVarEditorCut
        '
        Me.pictBoxVarEditorCut.Image = CType(resources.GetObject("pictBoxVarEditorCut.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorCut.Location = New System.Drawing.Point(208, 8)
        Me.pictBoxVarEditorCut.Name = "pictBoxVarEditorCut"
        Me.pictBoxVarEditorCut.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorCut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorCut.TabIndex = 6
        Me.pictBoxVarEditorCut.TabStop = False
        '
        'pictBoxSaveAllVars
        '
        Me.pictBoxSaveAllVars.Image = CType(resources.GetObject("pictBoxSaveAllVars.Image"), System.Drawing.Image)
        Me.pictBoxSaveAllVars.Location = New System.Drawing.Point(64, 8)
        Me.pictBoxSaveAllVars.Name = "pictBoxSaveAllVars"
        Me.pictBoxSaveAllVars.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxSaveAllVars.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxSaveAllVars.TabIndex = 26
        Me.pictBoxSaveAllVars.TabStop = False
        Me.pictBoxSaveAllVars.Tag = ""
        '
        'pictBoxVarEditorSelPoint
        '
        Me.pictBoxVarEditorSelPoint.Image = CType(resources.GetObject("pictBoxVarEditorSelPoint.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorSelPoint.Location = New System.Drawing.Point(352, 8)
        Me.pictBoxVarEditorSelPoint.Name = "pictBoxVarEditorSelPoint"
        Me.pictBoxVarEditorSelPoint.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorSelPoint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorSelPoint.TabIndex = 26
        Me.pictBoxVarEditorSelPoint.TabStop = False
        '
        'pictBoxVarEditorDrawLineBox
        '
        Me.pictBoxVarEditorDrawLineBox.Image = CType(resources.GetObject("pictBoxVarEditorDrawLineBox.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorDrawLineBox.Location = New System.Drawing.Point(376, 8)
        Me.pictBoxVarEditorDrawLineBox.Name = "pictBoxVarEditorDrawLineBox"
        Me.pictBoxVarEditorDrawLineBox.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorDrawLineBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorDrawLineBox.TabIndex = 27
        Me.pictBoxVarEditorDrawLineBox.TabStop = False
        '
        'pictBoxVarEditorPaintBlankBox
        '
        Me.pictBoxVarEditorPaintBlankBox.Image = CType(resources.GetObject("pictBoxVarEditorPaintBlankBox.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorPaintBlankBox.Location = New System.Drawing.Point(400, 8)
        Me.pictBoxVarEditorPaintBlankBox.Name = "pictBoxVarEditorPaintBlankBox"
        Me.pictBoxVarEditorPaintBlankBox.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorPaintBlankBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorPaintBlankBox.TabIndex = 28
        Me.pictBoxVarEditorPaintBlankBox.TabStop = False
        '
        'pictBoxVarEditorUndo
        '
        Me.pictBoxVarEditorUndo.Image = CType(resources.GetObject("pictBoxVarEditorUndo.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorUndo.Location = New System.Drawing.Point(304, 8)
        Me.pictBoxVarEditorUndo.Name = "pictBoxVarEditorUndo"
        Me.pictBoxVarEditorUndo.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorUndo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorUndo.TabIndex = 26
        Me.pictBoxVarEditorUndo.TabStop = False
        '
        'pictBoxVarEditorRedo
        '
        Me.pictBoxVarEditorRedo.Image = CType(resources.GetObject("pictBoxVarEditorRedo.Image"), System.Drawing.Image)
        Me.pictBoxVarEditorRedo.Location = New System.Drawing.Point(328, 8)
        Me.pictBoxVarEditorRedo.Name = "pictBoxVarEditorRedo"
        Me.pictBoxVarEditorRedo.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxVarEditorRedo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictBoxVarEditorRedo.TabIndex = 27
        Me.pictBoxVarEditorRedo.TabStop = False
        '
        'pictBoxShowSCBar
        '
        Me.pictBoxShowSCBar.Enabled = False
        Me.pictBoxShowSCBar.Image = CType(resources.GetObject("pictBoxShowSCBar.Image"), System.Drawing.Image)
        Me.pictBoxShowSCBar.Location = New System.Drawing.Point(696, 24)
        Me.pictBoxShowSCBar.Name = "pictBoxShowSCBar"
        Me.pictBoxShowSCBar.Size = New System.Drawing.Size(32, 9)
        Me.pictBoxShowSCBar.TabIndex = 39
        Me.pictBoxShowSCBar.TabStop = False
        Me.pictBoxShowSCBar.Visible = False
        '
        'tabVarEditor
        '
        Me.tabVarEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabVarEditor.Location = New System.Drawing.Point(8, 128)
        Me.tabVarEditor.Multiline = True
        Me.tabVarEditor.Name = "tabVarEditor"
        Me.tabVarEditor.SelectedIndex = 0
        Me.tabVarEditor.ShowToolTips = True
        Me.tabVarEditor.Size = New System.Drawing.Size(736, 359)
        Me.tabVarEditor.TabIndex = 27
        Me.tabVarEditor.TabStop = False
        '
        'groupBoxSpecialCharacters
        '
        Me.groupBoxSpecialCharacters.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxHideSCBar)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC247)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC216)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC215)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC187)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC181)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC176)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC171)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC159)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC157)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC156)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC155)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC154)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC153)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC152)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC151)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC150)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC149)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC148)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC147)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC146)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC145)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC144)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC143)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC142)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC141)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC140)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC139)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC138)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC137)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC136)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC135)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC134)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC133)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC132)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC131)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC130)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC129)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSC128)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSCDisplayAscii)
        Me.groupBoxSpecialCharacters.Controls.Add(Me.pictBoxSCDisplaySym)
        Me.groupBoxSpecialCharacters.Location = New System.Drawing.Point(8, 56)
        Me.groupBoxSpecialCharacters.Name = "groupBoxSpecialCharacters"
        Me.groupBoxSpecialCharacters.Size = New System.Drawing.Size(736, 64)
        Me.groupBoxSpecialCharacters.TabIndex = 26
        Me.groupBoxSpecialCharacters.TabStop = False
        Me.groupBoxSpecialCharacters.Text = "Special Characters"
        '
        'pictBoxHideSCBar
        '
        Me.pictBoxHideSCBar.Image = CType(resources.GetObject("pictBoxHideSCBar.Image"), System.Drawing.Image)
        Me.pictBoxHideSCBar.Location = New System.Drawing.Point(710, 42)
        Me.pictBoxHideSCBar.Name = "pictBoxHideSCBar"
        Me.pictBoxHideSCBar.Size = New System.Drawing.Size(18, 16)
        Me.pictBoxHideSCBar.TabIndex = 38
        Me.pictBoxHideSCBar.TabStop = False
        '
        'pictBoxSC247
        '
        Me.pictBoxSC247.Image = CType(resources.GetObject("pictBoxSC247.Image"), System.Drawing.Image)
        Me.pictBoxSC247.Location = New System.Drawing.Point(456, 40)
        Me.pictBoxSC247.Name = "pictBoxSC247"
        Me.pictBoxSC247.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC247.TabIndex = 37
        Me.pictBoxSC247.TabStop = False
        '
        'pictBoxSC216
        '
        Me.pictBoxSC216.Image = CType(resources.GetObject("pictBoxSC216.Image"), System.Drawing.Image)
        Me.pictBoxSC216.Location = New System.Drawing.Point(424, 40)
        Me.pictBoxSC216.Name = "pictBoxSC216"
        Me.pictBoxSC216.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC216.TabIndex = 36
        Me.pictBoxSC216.TabStop = False
        '
        'pictBoxSC215
        '
        Me.pictBoxSC215.Image = CType(resources.GetObject("pictBoxSC215.Image"), System.Drawing.Image)
        Me.pictBoxSC215.Location = New System.Drawing.Point(392, 40)
        Me.pictBoxSC215.Name = "pictBoxSC215"
        Me.pictBoxSC215.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC215.TabIndex = 35
        Me.pictBoxSC215.TabStop = False
        '
        'pictBoxSC187
        '
        Me.pictBoxSC187.Image = CType(resources.GetObject("pictBoxSC187.Image"), System.Drawing.Image)
        Me.pictBoxSC187.Location = New System.Drawing.Point(360, 40)
        Me.pictBoxSC187.Name = "pictBoxSC187"
        Me.pictBoxSC187.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC187.TabIndex = 34
        Me.pictBoxSC187.TabStop = False
        '
        'pictBoxSC181
        '
        Me.pictBoxSC181.Image = CType(resources.GetObject("pictBoxSC181.Image"), System.Drawing.Image)
        Me.pictBoxSC181.Location = New System.Drawing.Point(328, 40)
        Me.pictBoxSC181.Name = "pictBoxSC181"
        Me.pictBoxSC181.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC181.TabIndex = 33
        Me.pictBoxSC181.TabStop = False
        '
        'pictBoxSC176
        '
        Me.pictBoxSC176.Image = CType(resources.GetObject("pictBoxSC176.Image"), System.Drawing.Image)
        Me.pictBoxSC176.Location = New System.Drawing.Point(296, 40)
        Me.pictBoxSC176.Name = "pictBoxSC176"
        Me.pictBoxSC176.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC176.TabIndex = 32
        Me.pictBoxSC176.TabStop = False
        '
        'pictBoxSC171
        '
        Me.pictBoxSC171.Image = CType(resources.GetObject("pictBoxSC171.Image"), System.Drawing.Image)
        Me.pictBoxSC171.Location = New System.Drawing.Point(264, 40)
        Me.pictBoxSC171.Name = "pictBoxSC171"
        Me.pictBoxSC171.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC171.TabIndex = 31
        Me.pictBoxSC171.TabStop = False
        '
        'pictBoxSC159
        '
        Me.pictBoxSC159.Image = CType(resources.GetObject("pictBoxSC159.Image"), System.Drawing.Image)
        Me.pictBoxSC159.Location = New System.Drawing.Point(232, 40)
        Me.pictBoxSC159.Name = "pictBoxSC159"
        Me.pictBoxSC159.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC159.TabIndex = 30
        Me.pictBoxSC159.TabStop = False
        '
        'pictBoxSC157
        '
        Me.pictBoxSC157.Image = CType(resources.GetObject("pictBoxSC157.Image"), System.Drawing.Image)
        Me.pictBoxSC157.Location = New System.Drawing.Point(200, 40)
        Me.pictBoxSC157.Name = "pictBoxSC157"
        Me.pictBoxSC157.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC157.TabIndex = 29
        Me.pictBoxSC157.TabStop = False
        '
        'pictBoxSC156
        '
        Me.pictBoxSC156.Image = CType(resources.GetObject("pictBoxSC156.Image"), System.Drawing.Image)
        Me.pictBoxSC156.Location = New System.Drawing.Point(168, 40)
        Me.pictBoxSC156.Name = "pictBoxSC156"
        Me.pictBoxSC156.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC156.TabIndex = 28
        Me.pictBoxSC156.TabStop = False
        '
        'pictBoxSC155
        '
        Me.pictBoxSC155.Image = CType(resources.GetObject("pictBoxSC155.Image"), System.Drawing.Image)
        Me.pictBoxSC155.Location = New System.Drawing.Point(136, 40)
        Me.pictBoxSC155.Name = "pictBoxSC155"
        Me.pictBoxSC155.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC155.TabIndex = 27
        Me.pictBoxSC155.TabStop = False
        '
        'pictBoxSC154
        '
        Me.pictBoxSC154.Image = CType(resources.GetObject("pictBoxSC154.Image"), System.Drawing.Image)
        Me.pictBoxSC154.Location = New System.Drawing.Point(104, 40)
        Me.pictBoxSC154.Name = "pictBoxSC154"
        Me.pictBoxSC154.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC154.TabIndex = 26
        Me.pictBoxSC154.TabStop = False
        '
        'pictBoxSC153
        '
        Me.pictBoxSC153.Image = CType(resources.GetObject("pictBoxSC153.Image"), System.Drawing.Image)
        Me.pictBoxSC153.Location = New System.Drawing.Point(72, 40)
        Me.pictBoxSC153.Name = "pictBoxSC153"
        Me.pictBoxSC153.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC153.TabIndex = 25
        Me.pictBoxSC153.TabStop = False
        '
        'pictBoxSC152
        '
        Me.pictBoxSC152.Image = CType(resources.GetObject("pictBoxSC152.Image"), System.Drawing.Image)
        Me.pictBoxSC152.Location = New System.Drawing.Point(40, 40)
        Me.pictBoxSC152.Name = "pictBoxSC152"
        Me.pictBoxSC152.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC152.TabIndex = 24
        Me.pictBoxSC152.TabStop = False
        '
        'pictBoxSC151
        '
        Me.pictBoxSC151.Image = CType(resources.GetObject("pictBoxSC151.Image"), System.Drawing.Image)
        Me.pictBoxSC151.Location = New System.Drawing.Point(8, 40)
        Me.pictBoxSC151.Name = "pictBoxSC151"
        Me.pictBoxSC151.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC151.TabIndex = 23
        Me.pictBoxSC151.TabStop = False
        '
        'pictBoxSC150
        '
        Me.pictBoxSC150.Image = CType(resources.GetObject("pictBoxSC150.Image"), System.Drawing.Image)
        Me.pictBoxSC150.Location = New System.Drawing.Point(712, 16)
        Me.pictBoxSC150.Name = "pictBoxSC150"
        Me.pictBoxSC150.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC150.TabIndex = 22
        Me.pictBoxSC150.TabStop = False
        '
        'pictBoxSC149
        '
        Me.pictBoxSC149.Image = CType(resources.GetObject("pictBoxSC149.Image"), System.Drawing.Image)
        Me.pictBoxSC149.Location = New System.Drawing.Point(680, 16)
        Me.pictBoxSC149.Name = "pictBoxSC149"
        Me.pictBoxSC149.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC149.TabIndex = 21
        Me.pictBoxSC149.TabStop = False
        '
        'pictBoxSC148
        '
        Me.pictBoxSC148.Image = CType(resources.GetObject("pictBoxSC148.Image"), System.Drawing.Image)
        Me.pictBoxSC148.Location = New System.Drawing.Point(648, 16)
        Me.pictBoxSC148.Name = "pictBoxSC148"
        Me.pictBoxSC148.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC148.TabIndex = 20
        Me.pictBoxSC148.TabStop = False
        '
        'pictBoxSC147
        '
        Me.pictBoxSC147.Image = CType(resources.GetObject("pictBoxSC147.Image"), System.Drawing.Image)
        Me.pictBoxSC147.Location = New System.Drawing.Point(616, 16)
        Me.pictBoxSC147.Name = "pictBoxSC147"
        Me.pictBoxSC147.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC147.TabIndex = 19
        Me.pictBoxSC147.TabStop = False
        '
        'pictBoxSC146
        '
        Me.pictBoxSC146.Image = CType(resources.GetObject("pictBoxSC146.Image"), System.Drawing.Image)
        Me.pictBoxSC146.Location = New System.Drawing.Point(584, 16)
        Me.pictBoxSC146.Name = "pictBoxSC146"
        Me.pictBoxSC146.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC146.TabIndex = 18
        Me.pictBoxSC146.TabStop = False
        '
        'pictBoxSC145
        '
        Me.pictBoxSC145.Image = CType(resources.GetObject("pictBoxSC145.Image"), System.Drawing.Image)
        Me.pictBoxSC145.Location = New System.Drawing.Point(552, 16)
        Me.pictBoxSC145.Name = "pictBoxSC145"
        Me.pictBoxSC145.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC145.TabIndex = 17
        Me.pictBoxSC145.TabStop = False
        '
        'pictBoxSC144
        '
        Me.pictBoxSC144.Image = CType(resources.GetObject("pictBoxSC144.Image"), System.Drawing.Image)
        Me.pictBoxSC144.Location = New System.Drawing.Point(520, 16)
        Me.pictBoxSC144.Name = "pictBoxSC144"
        Me.pictBoxSC144.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC144.TabIndex = 16
        Me.pictBoxSC144.TabStop = False
        '
        'pictBoxSC143
        '
        Me.pictBoxSC143.Image = CType(resources.GetObject("pictBoxSC143.Image"), System.Drawing.Image)
        Me.pictBoxSC143.Location = New System.Drawing.Point(488, 16)
        Me.pictBoxSC143.Name = "pictBoxSC143"
        Me.pictBoxSC143.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC143.TabIndex = 15
        Me.pictBoxSC143.TabStop = False
        '
        'pictBoxSC142
        '
        Me.pictBoxSC142.Image = CType(resources.GetObject("pictBoxSC142.Image"), System.Drawing.Image)
        Me.pictBoxSC142.Location = New System.Drawing.Point(456, 16)
        Me.pictBoxSC142.Name = "pictBoxSC142"
        Me.pictBoxSC142.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC142.TabIndex = 14
        Me.pictBoxSC142.TabStop = False
        '
        'pictBoxSC141
        '
        Me.pictBoxSC141.Image = CType(resources.GetObject("pictBoxSC141.Image"), System.Drawing.Image)
        Me.pictBoxSC141.Location = New System.Drawing.Point(424, 16)
        Me.pictBoxSC141.Name = "pictBoxSC141"
        Me.pictBoxSC141.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC141.TabIndex = 13
        Me.pictBoxSC141.TabStop = False
        '
        'pictBoxSC140
        '
        Me.pictBoxSC140.Image = CType(resources.GetObject("pictBoxSC140.Image"), System.Drawing.Image)
        Me.pictBoxSC140.Location = New System.Drawing.Point(392, 16)
        Me.pictBoxSC140.Name = "pictBoxSC140"
        Me.pictBoxSC140.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC140.TabIndex = 12
        Me.pictBoxSC140.TabStop = False
        '
        'pictBoxSC139
        '
        Me.pictBoxSC139.Image = CType(resources.GetObject("pictBoxSC139.Image"), System.Drawing.Image)
        Me.pictBoxSC139.Location = New System.Drawing.Point(360, 16)
        Me.pictBoxSC139.Name = "pictBoxSC139"
        Me.pictBoxSC139.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC139.TabIndex = 11
        Me.pictBoxSC139.TabStop = False
        '
        'pictBoxSC138
        '
        Me.pictBoxSC138.Image = CType(resources.GetObject("pictBoxSC138.Image"), System.Drawing.Image)
        Me.pictBoxSC138.Location = New System.Drawing.Point(328, 16)
        Me.pictBoxSC138.Name = "pictBoxSC138"
        Me.pictBoxSC138.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC138.TabIndex = 10
        Me.pictBoxSC138.TabStop = False
        '
        'pictBoxSC137
        '
        Me.pictBoxSC137.Image = CType(resources.GetObject("pictBoxSC137.Image"), System.Drawing.Image)
        Me.pictBoxSC137.Location = New System.Drawing.Point(296, 16)
        Me.pictBoxSC137.Name = "pictBoxSC137"
        Me.pictBoxSC137.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC137.TabIndex = 9
        Me.pictBoxSC137.TabStop = False
        '
        'pictBoxSC136
        '
        Me.pictBoxSC136.Image = CType(resources.GetObject("pictBoxSC136.Image"), System.Drawing.Image)
        Me.pictBoxSC136.Location = New System.Drawing.Point(264, 16)
        Me.pictBoxSC136.Name = "pictBoxSC136"
        Me.pictBoxSC136.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC136.TabIndex = 8
        Me.pictBoxSC136.TabStop = False
        '
        'pictBoxSC135
        '
        Me.pictBoxSC135.Image = CType(resources.GetObject("pictBoxSC135.Image"), System.Drawing.Image)
        Me.pictBoxSC135.Location = New System.Drawing.Point(232, 16)
        Me.pictBoxSC135.Name = "pictBoxSC135"
        Me.pictBoxSC135.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC135.TabIndex = 7
        Me.pictBoxSC135.TabStop = False
        '
        'pictBoxSC134
        '
        Me.pictBoxSC134.Image = CType(resources.GetObject("pictBoxSC134.Image"), System.Drawing.Image)
        Me.pictBoxSC134.Location = New System.Drawing.Point(200, 16)
        Me.pictBoxSC134.Name = "pictBoxSC134"
        Me.pictBoxSC134.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC134.TabIndex = 6
        Me.pictBoxSC134.TabStop = False
        '
        'pictBoxSC133
        '
        Me.pictBoxSC133.Image = CType(resources.GetObject("pictBoxSC133.Image"), System.Drawing.Image)
        Me.pictBoxSC133.Location = New System.Drawing.Point(168, 16)
        Me.pictBoxSC133.Name = "pictBoxSC133"
        Me.pictBoxSC133.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC133.TabIndex = 5
        Me.pictBoxSC133.TabStop = False
        '
        'pictBoxSC132
        '
        Me.pictBoxSC132.Image = CType(resources.GetObject("pictBoxSC132.Image"), System.Drawing.Image)
        Me.pictBoxSC132.Location = New System.Drawing.Point(136, 16)
        Me.pictBoxSC132.Name = "pictBoxSC132"
        Me.pictBoxSC132.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC132.TabIndex = 4
        Me.pictBoxSC132.TabStop = False
        '
        'pictBoxSC131
        '
        Me.pictBoxSC131.Image = CType(resources.GetObject("pictBoxSC131.Image"), System.Drawing.Image)
        Me.pictBoxSC131.Location = New System.Drawing.Point(104, 16)
        Me.pictBoxSC131.Name = "pictBoxSC131"
        Me.pictBoxSC131.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC131.TabIndex = 3
        Me.pictBoxSC131.TabStop = False
        '
        'pictBoxSC130
        '
        Me.pictBoxSC130.Image = CType(resources.GetObject("pictBoxSC130.Image"), System.Drawing.Image)
        Me.pictBoxSC130.Location = New System.Drawing.Point(72, 16)
        Me.pictBoxSC130.Name = "pictBoxSC130"
        Me.pictBoxSC130.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC130.TabIndex = 2
        Me.pictBoxSC130.TabStop = False
        '
        'pictBoxSC129
        '
        Me.pictBoxSC129.Image = CType(resources.GetObject("pictBoxSC129.Image"), System.Drawing.Image)
        Me.pictBoxSC129.Location = New System.Drawing.Point(40, 16)
        Me.pictBoxSC129.Name = "pictBoxSC129"
        Me.pictBoxSC129.Size = New System.Drawing.Size(24, 16)
        Me.pictBoxSC129.TabIndex = 1
        Me.pictBoxSC129.TabStop = False
        '
        'pictBoxSC128
        '
        Me.pictBoxSC128.Image = CType(resources.GetObject("pictBoxSC128.Image"), System.Drawing.Image)
        Me.pictBoxSC128.Location = New System.Drawing.Point(8, 16)
        Me.pictBoxSC128.Name = "pictBoxSC128"
        Me.pictBoxSC128.Size = New System.Drawing.Size(16, 16)
        Me.pictBoxSC128.TabIndex = 0
        Me.pictBoxSC128.TabStop = False
        '
        'pictBoxSCDisplayAscii
        '
        Me.pictBoxSCDisplayAscii.Image = CType(resources.GetObject("pictBoxSCDisplayAscii.Image"), System.Drawing.Image)
        Me.pictBoxSCDisplayAscii.Location = New System.Drawing.Point(668, 44)
        Me.pictBoxSCDisplayAscii.Name = "pictBoxSCDisplayAscii"
        Me.pictBoxSCDisplayAscii.Size = New System.Drawing.Size(30, 14)
        Me.pictBoxSCDisplayAscii.TabIndex = 39
        Me.pictBoxSCDisplayAscii.TabStop = False
        '
        'pictBoxSCDisplaySym
        '
        Me.pictBoxSCDisplaySym.Enabled = False
        Me.pictBoxSCDisplaySym.Image = CType(resources.GetObject("pictBoxSCDisplaySym.Image"), System.Drawing.Image)
        Me.pictBoxSCDisplaySym.Location = New System.Drawing.Point(668, 44)
        Me.pictBoxSCDisplaySym.Name = "pictBoxSCDisplaySym"
        Me.pictBoxSCDisplaySym.Size = New System.Drawing.Size(30, 14)
        Me.pictBoxSCDisplaySym.TabIndex = 40
        Me.pictBoxSCDisplaySym.TabStop = False
        Me.pictBoxSCDisplaySym.Visible = False
        '
        'imgLstTabVarEditor
        '
        Me.imgLstTabVarEditor.ImageStream = CType(resources.GetObject("imgLstTabVarEditor.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstTabVarEditor.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstTabVarEditor.Images.SetKeyName(0, "")
        Me.imgLstTabVarEditor.Images.SetKeyName(1, "")
        Me.imgLstTabVarEditor.Images.SetKeyName(2, "")
        Me.imgLstTabVarEditor.Images.SetKeyName(3, "")
        Me.imgLstTabVarEditor.Images.SetKeyName(4, "")
        Me.imgLstTabVarEditor.Images.SetKeyName(5, "")
        Me.imgLstTabVarEditor.Images.SetKeyName(6, "")
        '
        'pictBoxProjectView
        '
        Me.pictBoxProjectView.Image = CType(resources.GetObject("pictBoxProjectView.Image"), System.Drawing.Image)
        Me.pictBoxProjectView.Location = New System.Drawing.Point(152, 8)
        Me.pictBoxProjectView.Name = "pictBoxProjectView"
        Me.pictBoxProjectView.Size = New System.Drawing.Size(53, 36)
        Me.pictBoxProjectView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictBoxProjectView.TabIndex = 26
        Me.pictBoxProjectView.TabStop = False
        '
        'panelView
        '
        Me.panelView.Controls.Add(Me.listViewDRADETIX2)
        Me.panelView.Controls.Add(Me.splitterDRADETIX2)
        Me.panelView.Controls.Add(Me.treeViewDRADETIX2)
        Me.panelView.Controls.Add(Me.lblListView)
        Me.panelView.Location = New System.Drawing.Point(8, 48)
        Me.panelView.Name = "panelView"
        Me.panelView.Size = New System.Drawing.Size(736, 168)
        Me.panelView.TabIndex = 27
        '
        'listViewDRADETIX2
        '
        Me.listViewDRADETIX2.AllowDrop = True
        Me.listViewDRADETIX2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listViewDRADETIX2.HideSelection = False
        Me.listViewDRADETIX2.LargeImageList = Me.imgLstView0
        Me.listViewDRADETIX2.Location = New System.Drawing.Point(306, 0)
        Me.listViewDRADETIX2.Name = "listViewDRADETIX2"
        Me.listViewDRADETIX2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.listViewDRADETIX2.Size = New System.Drawing.Size(430, 168)
        Me.listViewDRADETIX2.SmallImageList = Me.imgLstView
        Me.listViewDRADETIX2.TabIndex = 2
        Me.listViewDRADETIX2.UseCompatibleStateImageBehavior = False
        Me.listViewDRADETIX2.View = System.Windows.Forms.View.List
        '
        'imgLstView0
        '
        Me.imgLstView0.ImageStream = CType(resources.GetObject("imgLstView0.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstView0.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstView0.Images.SetKeyName(0, "")
        Me.imgLstView0.Images.SetKeyName(1, "")
        Me.imgLstView0.Images.SetKeyName(2, "")
        Me.imgLstView0.Images.SetKeyName(3, "")
        Me.imgLstView0.Images.SetKeyName(4, "")
        Me.imgLstView0.Images.SetKeyName(5, "")
        Me.imgLstView0.Images.SetKeyName(6, "")
        Me.imgLstView0.Images.SetKeyName(7, "")
        Me.imgLstView0.Images.SetKeyName(8, "")
        Me.imgLstView0.Images.SetKeyName(9, "")
        Me.imgLstView0.Images.SetKeyName(10, "")
        Me.imgLstView0.Images.SetKeyName(11, "")
        Me.imgLstView0.Images.SetKeyName(12, "")
        Me.imgLstView0.Images.SetKeyName(13, "")
        Me.imgLstView0.Images.SetKeyName(14, "")
        '
        'imgLstView
        '
        Me.imgLstView.ImageStream = CType(resources.GetObject("imgLstView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstView.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstView.Images.SetKeyName(0, "")
        Me.imgLstView.Images.SetKeyName(1, "")
        Me.imgLstView.Images.SetKeyName(2, "")
        Me.imgLstView.Images.SetKeyName(3, "")
        Me.imgLstView.Images.SetKeyName(4, "")
        Me.imgLstView.Images.SetKeyName(5, "")
        Me.imgLstView.Images.SetKeyName(6, "")
        '
        'splitterDRADETIX2
        '
        Me.splitterDRADETIX2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.splitterDRADETIX2.Location = New System.Drawing.Point(304, 0)
        Me.splitterDRADETIX2.MinExtra = 200
        Me.splitterDRADETIX2.MinSize = 200
        Me.splitterDRADETIX2.Name = "splitterDRADETIX2"
        Me.splitterDRADETIX2.Size = New System.Drawing.Size(2, 168)
        Me.splitterDRADETIX2.TabIndex = 3
        Me.splitterDRADETIX2.TabStop = False
        '
        'treeViewDRADETIX2
        '
        Me.treeViewDRADETIX2.BackColor = System.Drawing.Color.White
        Me.treeViewDRADETIX2.Dock = System.Windows.Forms.DockStyle.Left
        Me.treeViewDRADETIX2.ForeColor = System.Drawing.Color.Black
        Me.treeViewDRADETIX2.HideSelection = False
        Me.treeViewDRADETIX2.ImageIndex = 1
        Me.treeViewDRADETIX2.ImageList = Me.imgLstView
        Me.treeViewDRADETIX2.Location = New System.Drawing.Point(0, 0)
        Me.treeViewDRADETIX2.Name = "treeViewDRADETIX2"
        Me.treeViewDRADETIX2.SelectedImageIndex = 2
        Me.treeViewDRADETIX2.Size = New System.Drawing.Size(304, 168)
        Me.treeViewDRADETIX2.TabIndex = 0
        '
        'lblListView
        '
        Me.lblListView.Location = New System.Drawing.Point(368, 48)
        Me.lblListView.Name = "lblListView"
        Me.lblListView.Size = New System.Drawing.Size(312, 24)
        Me.lblListView.TabIndex = 33
        '
        'pictBoxDownloadProjView
        '
        Me.pictBoxDownloadProjView.Image = CType(resources.GetObject("pictBoxDownloadProjView.Image"), System.Drawing.Image)
        Me.pictBoxDownloadProjView.Location = New System.Drawing.Point(216, 8)
        Me.pictBoxDownloadProjView.Name = "pictBoxDownloadProjView"
        Me.pictBoxDownloadProjView.Size = New System.Drawing.Size(56, 40)
        Me.pictBoxDownloadProjView.TabIndex = 28
        Me.pictBoxDownloadProjView.TabStop = False
        '
        'pictBoxDownloadFileView
        '
        Me.pictBoxDownloadFileView.Image = CType(resources.GetObject("pictBoxDownloadFileView.Image"), System.Drawing.Image)
        Me.pictBoxDownloadFileView.Location = New System.Drawing.Point(280, 8)
        Me.pictBoxDownloadFileView.Name = "pictBoxDownloadFileView"
        Me.pictBoxDownloadFileView.Size = New System.Drawing.Size(53, 36)
        Me.pictBoxDownloadFileView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictBoxDownloadFileView.TabIndex = 29
        Me.pictBoxDownloadFileView.TabStop = False
        '
        'pictBoxFromToCalcView
        '
        Me.pictBoxFromToCalcView.Image = CType(resources.GetObject("pictBoxFromToCalcView.Image"), System.Drawing.Image)
        Me.pictBoxFromToCalcView.Location = New System.Drawing.Point(344, 8)
        Me.pictBoxFromToCalcView.Name = "pictBoxFromToCalcView"
        Me.pictBoxFromToCalcView.Size = New System.Drawing.Size(53, 36)
        Me.pictBoxFromToCalcView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictBoxFromToCalcView.TabIndex = 30
        Me.pictBoxFromToCalcView.TabStop = False
        '
        'pictBoxViewVarEditor
        '
        Me.pictBoxViewVarEditor.Image = CType(resources.GetObject("pictBoxViewVarEditor.Image"), System.Drawing.Image)
        Me.pictBoxViewVarEditor.Location = New System.Drawing.Point(8, 8)
        Me.pictBoxViewVarEditor.Name = "pictBoxViewVarEditor"
        Me.pictBoxViewVarEditor.Size = New System.Drawing.Size(53, 36)
        Me.pictBoxViewVarEditor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictBoxViewVarEditor.TabIndex = 31
        Me.pictBoxViewVarEditor.TabStop = False
        '
        'pictBoxViewGrobEditor
        '
        Me.pictBoxViewGrobEditor.Image = CType(resources.GetObject("pictBoxViewGrobEditor.Image"), System.Drawing.Image)
        Me.pictBoxViewGrobEditor.Location = New System.Drawing.Point(72, 8)
        Me.pictBoxViewGrobEditor.Name = "pictBoxViewGrobEditor"
        Me.pictBoxViewGrobEditor.Size = New System.Drawing.Size(53, 36)
        Me.pictBoxViewGrobEditor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictBoxViewGrobEditor.TabIndex = 32
        Me.pictBoxViewGrobEditor.TabStop = False
        '
        'panelProject
        '
        Me.panelProject.Controls.Add(Me.PictBoxHelpDoc)
        Me.panelProject.Controls.Add(Me.panelRecentProjects)
        Me.panelProject.Controls.Add(Me.groupBoxProject)
        Me.panelProject.Controls.Add(Me.lblProjectName)
        Me.panelProject.Controls.Add(Me.treeViewProject)
        Me.panelProject.Location = New System.Drawing.Point(8, 48)
        Me.panelProject.Name = "panelProject"
        Me.panelProject.Size = New System.Drawing.Size(736, 168)
        Me.panelProject.TabIndex = 33
        '
        'PictBoxHelpDoc
        '
        Me.PictBoxHelpDoc.Image = CType(resources.GetObject("PictBoxHelpDoc.Image"), System.Drawing.Image)
        Me.PictBoxHelpDoc.Location = New System.Drawing.Point(243, 11)
        Me.PictBoxHelpDoc.Name = "PictBoxHelpDoc"
        Me.PictBoxHelpDoc.Size = New System.Drawing.Size(45, 31)
        Me.PictBoxHelpDoc.TabIndex = 37
        Me.PictBoxHelpDoc.TabStop = False
        '
        'panelRecentProjects
        '
        Me.panelRecentProjects.AutoScroll = True
        Me.panelRecentProjects.BackColor = System.Drawing.Color.White
        Me.panelRecentProjects.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelRecentProjects.Location = New System.Drawing.Point(544, 0)
        Me.panelRecentProjects.Name = "panelRecentProjects"
        Me.panelRecentProjects.Size = New System.Drawing.Size(192, 168)
        Me.panelRecentProjects.TabIndex = 3
        '
        'groupBoxProject
        '
        Me.groupBoxProject.Controls.Add(Me.pictBoxSetSendVarOption)
        Me.groupBoxProject.Controls.Add(Me.pictBoxSaveProject)
        Me.groupBoxProject.Controls.Add(Me.pictBoxPrjGrobsPort)
        Me.groupBoxProject.Controls.Add(Me.pictBoxCloseAllPrjVars)
        Me.groupBoxProject.Controls.Add(Me.pictBoxOpenAllVar)
        Me.groupBoxProject.Controls.Add(Me.pictBoxRemoveVar)
        Me.groupBoxProject.Controls.Add(Me.pictBoxAddVar)
        Me.groupBoxProject.Controls.Add(Me.lblPrjLastSent)
        Me.groupBoxProject.Location = New System.Drawing.Point(8, 48)
        Me.groupBoxProject.Name = "groupBoxProject"
        Me.groupBoxProject.Size = New System.Drawing.Size(280, 112)
        Me.groupBoxProject.TabIndex = 2
        Me.groupBoxProject.TabStop = False
        '
        'pictBoxSetSendVarOption
        '
        Me.pictBoxSetSendVarOption.Image = CType(resources.GetObject("pictBoxSetSendVarOption.Image"), System.Drawing.Image)
        Me.pictBoxSetSendVarOption.Location = New System.Drawing.Point(200, 80)
        Me.pictBoxSetSendVarOption.Name = "pictBoxSetSendVarOption"
        Me.pictBoxSetSendVarOption.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxSetSendVarOption.TabIndex = 7
        Me.pictBoxSetSendVarOption.TabStop = False
        '
        'pictBoxSaveProject
        '
        Me.pictBoxSaveProject.Image = CType(resources.GetObject("pictBoxSaveProject.Image"), System.Drawing.Image)
        Me.pictBoxSaveProject.Location = New System.Drawing.Point(168, 80)
        Me.pictBoxSaveProject.Name = "pictBoxSaveProject"
        Me.pictBoxSaveProject.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxSaveProject.TabIndex = 6
        Me.pictBoxSaveProject.TabStop = False
        '
        'pictBoxPrjGrobsPort
        '
        Me.pictBoxPrjGrobsPort.Image = CType(resources.GetObject("pictBoxPrjGrobsPort.Image"), System.Drawing.Image)
        Me.pictBoxPrjGrobsPort.Location = New System.Drawing.Point(144, 80)
        Me.pictBoxPrjGrobsPort.Name = "pictBoxPrjGrobsPort"
        Me.pictBoxPrjGrobsPort.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxPrjGrobsPort.TabIndex = 5
        Me.pictBoxPrjGrobsPort.TabStop = False
        '
        'pictBoxCloseAllPrjVars
        '
        Me.pictBoxCloseAllPrjVars.Image = CType(resources.GetObject("pictBoxCloseAllPrjVars.Image"), System.Drawing.Image)
        Me.pictBoxCloseAllPrjVars.Location = New System.Drawing.Point(112, 80)
        Me.pictBoxCloseAllPrjVars.Name = "pictBoxCloseAllPrjVars"
        Me.pictBoxCloseAllPrjVars.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxCloseAllPrjVars.TabIndex = 4
        Me.pictBoxCloseAllPrjVars.TabStop = False
        '
        'pictBoxOpenAllVar
        '
        Me.pictBoxOpenAllVar.Image = CType(resources.GetObject("pictBoxOpenAllVar.Image"), System.Drawing.Image)
        Me.pictBoxOpenAllVar.Location = New System.Drawing.Point(80, 80)
        Me.pictBoxOpenAllVar.Name = "pictBoxOpenAllVar"
        Me.pictBoxOpenAllVar.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxOpenAllVar.TabIndex = 3
        Me.pictBoxOpenAllVar.TabStop = False
        '
        'pictBoxRemoveVar
        '
        Me.pictBoxRemoveVar.Image = CType(resources.GetObject("pictBoxRemoveVar.Image"), System.Drawing.Image)
        Me.pictBoxRemoveVar.Location = New System.Drawing.Point(48, 80)
        Me.pictBoxRemoveVar.Name = "pictBoxRemoveVar"
        Me.pictBoxRemoveVar.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxRemoveVar.TabIndex = 2
        Me.pictBoxRemoveVar.TabStop = False
        '
        'pictBoxAddVar
        '
        Me.pictBoxAddVar.Image = CType(resources.GetObject("pictBoxAddVar.Image"), System.Drawing.Image)
        Me.pictBoxAddVar.Location = New System.Drawing.Point(16, 80)
        Me.pictBoxAddVar.Name = "pictBoxAddVar"
        Me.pictBoxAddVar.Size = New System.Drawing.Size(24, 24)
        Me.pictBoxAddVar.TabIndex = 1
        Me.pictBoxAddVar.TabStop = False
        '
        'lblPrjLastSent
        '
        Me.lblPrjLastSent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrjLastSent.Location = New System.Drawing.Point(8, 16)
        Me.lblPrjLastSent.Name = "lblPrjLastSent"
        Me.lblPrjLastSent.Size = New System.Drawing.Size(256, 16)
        Me.lblPrjLastSent.TabIndex = 0
        Me.lblPrjLastSent.Text = "Project Last Downloaded:"
        '
        'lblProjectName
        '
        Me.lblProjectName.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.Location = New System.Drawing.Point(8, 10)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(224, 32)
        Me.lblProjectName.TabIndex = 1
        '
        'treeViewProject
        '
        Me.treeViewProject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.treeViewProject.HideSelection = False
        Me.treeViewProject.ImageIndex = 1
        Me.treeViewProject.ImageList = Me.imgLstView
        Me.treeViewProject.Location = New System.Drawing.Point(296, 0)
        Me.treeViewProject.Name = "treeViewProject"
        Me.treeViewProject.SelectedImageIndex = 1
        Me.treeViewProject.Size = New System.Drawing.Size(248, 168)
        Me.treeViewProject.TabIndex = 0
        '
        'imgLstSaveProject
        '
        Me.imgLstSaveProject.ImageStream = CType(resources.GetObject("imgLstSaveProject.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstSaveProject.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstSaveProject.Images.SetKeyName(0, "")
        Me.imgLstSaveProject.Images.SetKeyName(1, "")
        Me.imgLstSaveProject.Images.SetKeyName(2, "")
        Me.imgLstSaveProject.Images.SetKeyName(3, "")
        '
        'lblViewType
        '
        Me.lblViewType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViewType.Location = New System.Drawing.Point(408, 24)
        Me.lblViewType.Name = "lblViewType"
        Me.lblViewType.Size = New System.Drawing.Size(176, 16)
        Me.lblViewType.TabIndex = 34
        Me.lblViewType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timerdradetix2
        '
        Me.timerdradetix2.Enabled = True
        Me.timerdradetix2.Interval = 4000
        '
        'lblRecentProjects
        '
        Me.lblRecentProjects.Location = New System.Drawing.Point(648, 32)
        Me.lblRecentProjects.Name = "lblRecentProjects"
        Me.lblRecentProjects.Size = New System.Drawing.Size(88, 16)
        Me.lblRecentProjects.TabIndex = 35
        Me.lblRecentProjects.Text = "Recent Projects"
        Me.lblRecentProjects.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imgLstRecentProjects
        '
        Me.imgLstRecentProjects.ImageStream = CType(resources.GetObject("imgLstRecentProjects.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstRecentProjects.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstRecentProjects.Images.SetKeyName(0, "")
        Me.imgLstRecentProjects.Images.SetKeyName(1, "")
        Me.imgLstRecentProjects.Images.SetKeyName(2, "")
        Me.imgLstRecentProjects.Images.SetKeyName(3, "")
        Me.imgLstRecentProjects.Images.SetKeyName(4, "")
        '
        'pictBoxRegister
        '
        Me.pictBoxRegister.Image = CType(resources.GetObject("pictBoxRegister.Image"), System.Drawing.Image)
        Me.pictBoxRegister.Location = New System.Drawing.Point(644, 8)
        Me.pictBoxRegister.Name = "pictBoxRegister"
        Me.pictBoxRegister.Size = New System.Drawing.Size(100, 20)
        Me.pictBoxRegister.TabIndex = 36
        Me.pictBoxRegister.TabStop = False
        '
        'PictureBoxWWW
        '
        Me.PictureBoxWWW.Image = CType(resources.GetObject("PictureBoxWWW.Image"), System.Drawing.Image)
        Me.PictureBoxWWW.Location = New System.Drawing.Point(587, 8)
        Me.PictureBoxWWW.Name = "PictureBoxWWW"
        Me.PictureBoxWWW.Size = New System.Drawing.Size(54, 32)
        Me.PictureBoxWWW.TabIndex = 38
        Me.PictureBoxWWW.TabStop = False
        '
        'dradetix2Form
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(750, 712)
        Me.Controls.Add(Me.PictureBoxWWW)
        Me.Controls.Add(Me.pictBoxRegister)
        Me.Controls.Add(Me.lblRecentProjects)
        Me.Controls.Add(Me.panelProject)
        Me.Controls.Add(Me.lblViewType)
        Me.Controls.Add(Me.pictBoxViewGrobEditor)
        Me.Controls.Add(Me.pictBoxViewVarEditor)
        Me.Controls.Add(Me.pictBoxFromToCalcView)
        Me.Controls.Add(Me.pictBoxDownloadFileView)
        Me.Controls.Add(Me.pictBoxDownloadProjView)
        Me.Controls.Add(Me.pictBoxProjectView)
        Me.Controls.Add(Me.panelView)
        Me.Controls.Add(Me.panelVarEditor)
        Me.Controls.Add(Me.panelGrobEditor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(758, 600)
        Me.Name = "dradetix2Form"
        Me.Text = "UEdit User-RPL Program Development Tools"
        CType(Me.pictBoxSaveGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxGrobPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxOpenGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxClearGrobWS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxCutGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxCopyGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxPasteGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxPenPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSelectedRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxGrobPen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxMergeMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxGrobCenterMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxGrobPenWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxCharSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSelectPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxDrawLineBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxCenterGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxMoveGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxPickUpGrob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxGrobToolBox.ResumeLayout(False)
        CType(Me.PictureBoxPickColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxColorEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxChangeSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxPixelColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxChangeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxGrobWorkSpace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelGrobEditor.ResumeLayout(False)
        Me.panelVarEditor.ResumeLayout(False)
        Me.groupBoxVarEditorTool.ResumeLayout(False)
        CType(Me.pictBoxLabelsCodeToTool, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxInsertKeyLabelsOffCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxInsertKeyLabelsCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorInsertColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxCloseAllVars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxCloseVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxReadyOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorEditGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorDisplaySelectedGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorInsertGrob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxInsertFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxNewVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxOpenVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSaveVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorPaste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSaveAllVars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorSelPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorDrawLineBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorPaintBlankBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorUndo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxVarEditorRedo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxShowSCBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxSpecialCharacters.ResumeLayout(False)
        CType(Me.pictBoxHideSCBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC247, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC216, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC215, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC187, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC181, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC176, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC171, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC159, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC157, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC156, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC155, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC154, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC153, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC152, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC151, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC150, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC149, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC148, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC147, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC146, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC145, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC144, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC143, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC142, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC141, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC140, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC139, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC138, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC137, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC136, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC134, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC133, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC132, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC131, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC130, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC129, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSC128, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSCDisplayAscii, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSCDisplaySym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxProjectView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelView.ResumeLayout(False)
        CType(Me.pictBoxDownloadProjView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxDownloadFileView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxFromToCalcView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxViewVarEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxViewGrobEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelProject.ResumeLayout(False)
        CType(Me.PictBoxHelpDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxProject.ResumeLayout(False)
        CType(Me.pictBoxSetSendVarOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxSaveProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxPrjGrobsPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxCloseAllPrjVars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxOpenAllVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxRemoveVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxAddVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBoxRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxWWW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
