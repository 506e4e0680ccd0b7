''' <summary>
''' Checks that the start-up run by the shared StartedProgram fixture leaves the folder tree, views,
''' command count and special characters in place. It also checks that settings written by
''' LastSaveDradetix2 come back through GetApplicationInfo. Both bodies run through
''' StartedProgram.Run on the forms' thread.
''' </summary>
<Collection("UEdit")>
Public Class StartTests

    <Fact>
    Public Sub StartSetsUpTreeViewsCommandsAndCharacters()
        StartedProgram.Run(
            Sub()
                Assert.Contains(dradetix2frm.treeViewDRADETIX2.Nodes.Cast(Of TreeNode)(), Function(n) n.Text = Path.GetPathRoot(Path.GetTempPath()))
                Assert.Equal(PROJECT_VIEW, viewMode)
                Assert.Equal(VIEW_VAR_EDITOR, toolMode)
                Assert.True(dradetix2frm.panelVarEditor.Visible)
                Assert.Equal(hp4xcmdlst0.Length, numCmdFuncNames)
                Assert.True(enableChar)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopWritesSettingsThatTheNextStartReads()
        StartedProgram.Run(
            Sub()
                dradetix2frm.Size = New Size(700, 650)
                varEditorFont = New Font("Courier New", 12, FontStyle.Bold)
                Assert.True(LastSaveDradetix2())
                Assert.True(File.Exists(Path.Combine(StartedProgram.Home, "UEdit", "dradetix2.ini")))
                ' Clearing the font first means the asserts below can only pass if
                ' GetApplicationInfo read the size and boldness back from the ini file.
                varEditorFont = Nothing
                GetApplicationInfo()
                Assert.Equal(700, gdradetix2frmWidth)
                Assert.Equal(650, gdradetix2frmHeight)
                Assert.Equal(12, varEditorFont.Size)
                Assert.True(varEditorFont.Bold)
            End Sub)
    End Sub
End Class
