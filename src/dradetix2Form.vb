' Declares part of a Windows Forms window whose constructor builds the base Form and then calls
' InitializeComponent. It declares Friend WithEvents fields for picture boxes, menu items, image
' lists, open and save dialogs, and the panel, tree view, splitter and list view of the project
' view. Methods that name these fields in Handles clauses are hooked to their events each time a
' field is assigned.
Partial Public Class dradetix2Form
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	''' <summary>
	''' Any setup that touches the controls must come after the InitializeComponent call, because
	''' each field below stays Nothing until something assigns it.
	''' </summary>
	Public Sub New()
		' Runs the Form base constructor first, so the Form's own state is ready before
		' InitializeComponent adds controls to it.
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub


	''' <summary>
	''' Friend lets other code in the same assembly reach these controls. WithEvents means that
	''' assigning a new object to one of these fields unhooks the old object's Handles-bound methods
	''' and hooks the new object's. Setting a field to Nothing leaves no handlers attached.
	''' </summary>
	Friend WithEvents pictBoxSaveVar As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorPaste As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorCopy As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorCut As System.Windows.Forms.PictureBox
	Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemVarEditorCut As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemVarEditorCopy As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemVarEditorPaste As System.Windows.Forms.MenuItem
	Friend WithEvents imgLstTabVarEditor As System.Windows.Forms.ImageList
	Friend WithEvents OpenFileDialogHP4XVar As System.Windows.Forms.OpenFileDialog
	Friend WithEvents pictBoxSaveAllVars As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorSelPoint As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorDrawLineBox As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorPaintBlankBox As System.Windows.Forms.PictureBox
	Friend WithEvents menuItemVarEditorInsertSelPoint As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemVarEditorDrawLineBox As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemVarEditorPaintBlankBox As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemVarEditorInsertTimeDate As System.Windows.Forms.MenuItem
	Friend WithEvents pictBoxVarEditorUndo As System.Windows.Forms.PictureBox
	Friend WithEvents menuItemVarEditorUndo As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemVarEditorRedo As System.Windows.Forms.MenuItem
	Friend WithEvents pictBoxVarEditorRedo As System.Windows.Forms.PictureBox
	Friend WithEvents menuItemFind As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemFindNext As System.Windows.Forms.MenuItem
	Friend WithEvents pictBoxFind As System.Windows.Forms.PictureBox
	Friend WithEvents SaveFileDialogHP4XVar As System.Windows.Forms.SaveFileDialog
	Friend WithEvents menuItemSaveVar As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemSaveVarAs As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemInsertFile As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemNewProject As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemOpenProject As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemInsertGrob As System.Windows.Forms.MenuItem
	Friend WithEvents menuItemDisplaySelectedGrob As System.Windows.Forms.MenuItem
	Friend WithEvents pictBoxInsertFile As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorInsertGrob As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxVarEditorDisplaySelectedGrob As System.Windows.Forms.PictureBox
	Friend WithEvents pictBoxProjectView As System.Windows.Forms.PictureBox
	''' <summary>
	''' panelView, treeViewDRADETIX2, splitterDRADETIX2 and listViewDRADETIX2 make up the project view
	''' of a folder tree beside a file list.
	''' </summary>
	Friend WithEvents panelView As System.Windows.Forms.Panel
	''' <summary>
	''' A Splitter resizes the docked control placed just before it, so the tree view and splitter
	''' must stay in their docking order for dragging to work.
	''' </summary>
	Friend WithEvents treeViewDRADETIX2 As System.Windows.Forms.TreeView
	Friend WithEvents listViewDRADETIX2 As System.Windows.Forms.ListView
	Friend WithEvents splitterDRADETIX2 As System.Windows.Forms.Splitter
	Friend WithEvents imgLstView As System.Windows.Forms.ImageList
#End Region


End Class
