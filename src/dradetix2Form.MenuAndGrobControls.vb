' Declares, as fields of one partial form class, the menu items, picture boxes, labels, buttons,
' dialogs and image lists behind the form's menu bar, grob toolbox and workspace, recent-projects
' panel and colour and font tools. Every field but components is declared WithEvents, so handlers
' in other parts of this class can bind to them with Handles clauses. Nothing is created or
' assigned here, so each field stays Nothing until other code sets it.
Imports System.IO
Imports System.ComponentModel
Imports System.Text 'text file
Imports Microsoft.Win32 'Registry Class


Partial Public Class dradetix2Form
    Inherits System.Windows.Forms.Form

#Region "Form Declarations"

    ''' <summary>
    ''' Unlike every field below, this one is Private and not WithEvents, so no code outside this
    ''' class can reach it and no Handles clause can name it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' MainMenu and MenuItem belong to the older Windows Forms menu family, so the menu items below
    ''' must be added to this menu's item tree, not to a ToolStrip.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These fields are Friend, so any code in the assembly can read or replace them; assigning a
    ''' new control to a WithEvents field detaches the Handles-bound handlers from the old control
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents pictBoxSaveGrob As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxGrobPreview As System.Windows.Forms.PictureBox
    Friend WithEvents lblGrobPreview As System.Windows.Forms.Label
    Friend WithEvents pictBoxOpenGrob As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxClearGrobWS As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxCutGrob As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxCopyGrob As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxPasteGrob As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxPenPosition As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxSelectedRegion As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxGrobPen As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxMergeMode As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxGrobCenterMode As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxGrobPenWidth As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxCharSize As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxSelectPoint As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxDrawLineBox As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxCenterGrob As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxMoveGrob As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxPickUpGrob As System.Windows.Forms.PictureBox
    Friend WithEvents groupBoxGrobToolBox As System.Windows.Forms.GroupBox
    Friend WithEvents pictBoxGrobWorkSpace As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' An ImageList keeps its images in one shared size and colour depth, so every image it holds
    ''' is shown at that size.
    ''' </summary>
    Friend WithEvents imgLstGrobToolBox As System.Windows.Forms.ImageList
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblDeltaxy As System.Windows.Forms.Label
    Friend WithEvents pictBoxPixelColor As System.Windows.Forms.PictureBox
    Friend WithEvents pictBoxChangeColor As System.Windows.Forms.PictureBox
    Friend WithEvents panelGrobEditor As System.Windows.Forms.Panel
    Friend WithEvents menuItemCutGrob As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemCopyGrob As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemPasteGrob As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemClearWorkSpace As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemSelectPoint As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemSelectRegion As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemMoveGrob As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemCenterGrob As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemDrawLineBox As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemOpenGrob As System.Windows.Forms.MenuItem
    Friend WithEvents menuItemSaveGrob As System.Windows.Forms.MenuItem
    Friend WithEvents groupBoxSpecialCharacters As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' From here the short type names such as MenuItem and PictureBox resolve only through a
    ''' project-level import of System.Windows.Forms, because this file imports no such namespace
    ''' itself.
    ''' </summary>
    Friend WithEvents menuItemAbout As MenuItem
    Friend WithEvents menuItemWWW As MenuItem
    Friend WithEvents menuItemWebSite As MenuItem
    Friend WithEvents menuItemRegister As MenuItem
    Friend WithEvents menuItemRecentProjects As MenuItem
    Friend WithEvents MenuItem4 As MenuItem
    Friend WithEvents MenuItem5 As MenuItem
    Friend WithEvents MenuItem6 As MenuItem
    Friend WithEvents MenuItem7 As MenuItem
    Friend WithEvents MenuItem9 As MenuItem
    Friend WithEvents MenuItem10 As MenuItem
    Friend WithEvents MenuItem11 As MenuItem
    Friend WithEvents MenuItem13 As MenuItem
    Friend WithEvents panelRecentProjects As Panel
    Friend WithEvents lblRecentProjects As Label
    Friend WithEvents imgLstRecentProjects As ImageList
    Friend WithEvents menuClearRecentProjectsHistory As MenuItem
    Friend WithEvents pictBoxRegister As PictureBox
    ''' <summary>
    ''' A dialog held in a field keeps its last chosen font or colour between ShowDialog calls, so a
    ''' second showing starts from the previous choice.
    ''' </summary>
    Friend WithEvents FontDialogHP4XVar As FontDialog
    Friend WithEvents pictBoxVarFont As PictureBox
    ''' <summary>
    ''' Like the font dialog above, this colour dialog keeps its last chosen colour between
    ''' ShowDialog calls, because it is reused rather than rebuilt.
    ''' </summary>
    Friend WithEvents ColorDialogDRADETIX2 As ColorDialog
    Friend WithEvents ButtonPixelColorEdit As Button
    Friend WithEvents PictureBoxColorEdit As PictureBox
    Friend WithEvents pictBoxVarEditorInsertColor As PictureBox
    Friend WithEvents MenuItem14 As MenuItem
    Friend WithEvents PictureBoxPickColor As PictureBox
    Friend WithEvents pictBoxSCDisplayAscii As PictureBox
    Friend WithEvents pictBoxSCDisplaySym As PictureBox
    Friend WithEvents pictBoxInsertKeyLabelsCode As PictureBox
    Friend WithEvents MenuItem17 As MenuItem
    Friend WithEvents MenuItem18 As MenuItem
    Friend WithEvents MenuItem19 As MenuItem
    Friend WithEvents pictBoxInsertKeyLabelsOffCode As PictureBox
    Friend WithEvents pictBoxLabelsCodeToTool As PictureBox
    Friend WithEvents MenuItem12 As MenuItem
    Friend WithEvents PictBoxHelpDoc As PictureBox
    Friend WithEvents PictureBoxWWW As PictureBox
    ''' <summary>
    ''' This is the last control field; any control added to the form needs a matching WithEvents
    ''' declaration in this region before Handles clauses elsewhere can refer to it.
    ''' </summary>
    Friend WithEvents menuItemVarEditorFont As MenuItem

#End Region

End Class
