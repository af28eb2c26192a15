Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' The control's jobs through a RalriLor set up by the example host.
''' </summary>
Public Class ControlTests

    ''' <summary>
    ''' Each of the six toolbar buttons is clicked once, in order, and the recorded events must
    ''' match that order one to one. The balloon button reports bypassPMPage=False, unlike the
    ''' renumbering paths in GridTests, which report True.
    ''' </summary>
    <Fact>
    Public Sub ToolbarButtonsRaiseTheirEvents()
        Using host As New HostedControl()
            ' The result is thrown away so that the comparison below covers only the events raised
            ' by the clicks.
            host.Events()
            For Each button As ToolStripButton In {host.Control.btnCreateNewProject, host.Control.btnBalloonDocument, host.Control.btnExportToExcel, host.Control.btnExportToNetInspect, host.Control.btnRedoExtract, host.Control.btnHelp}
                button.PerformClick()
            Next
            Assert.Equal(New String() {"StartNewProject", "BalloonDocument bypassPMPage=False", "ExportToExcel", "ExportToNetInspect", "Extract", "ShowHelp"}, host.Events())

            ' Disabling the toolbar turns off the balloon, extract and both export buttons but
            ' leaves btnCreateNewProject enabled, so a new project can still be started.
            host.Control.EnableToolBarItems(False)
            Assert.False(host.Control.btnBalloonDocument.Enabled)
            Assert.False(host.Control.btnRedoExtract.Enabled)
            Assert.False(host.Control.btnExportToExcel.Enabled)
            Assert.False(host.Control.btnExportToNetInspect.Enabled)
            Assert.True(host.Control.btnCreateNewProject.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClearDataEmptiesTreeAndHidesTheGrid()
        Using host As New HostedControl()
            ' The grid is made visible first by selecting a node, so the later check that it is
            ' hidden shows that ClearData hides it, not that it was never shown.
            host.Control.SelectItem(host.NodeOf(TestDrawing.Annotation(host.Drawing, "GTOL1")).Id)
            Assert.True(host.Control.PropertyGrid.Visible)

            host.Control.ClearData()
            ' One ClearData call resets the data source, the nodes and the columns together.
            Assert.Null(host.Control.DataSource)
            Assert.Equal(0, host.Tree.Nodes.Count)
            Assert.Equal(0, host.Tree.Columns.Count)
            Assert.False(host.Control.PropertyGrid.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ListsFillTheGridAndMenuCombos()
        Using host As New HostedControl()
            host.Control.Methods = New String() {"Gauge", "CMM"}
            host.Control.Processes = New String() {"Grinding"}
            host.Control.AQLs = New String() {"4.0"}

            Assert.Equal(New String() {"Gauge", "CMM"}, host.Control.Methods)
            Assert.Equal(New String() {"Grinding"}, host.Control.Processes)
            ' AQLs is checked through cboAQL and the menu combo, not by reading the property back.
            Assert.Equal(New Object() {"4.0"}, host.Control.cboAQL.Items.ToArray())
            Dim menuCombos As New Dictionary(Of String, ComboBox)
            ' The menu combos are keyed by their label text, so two items with the same label
            ' would leave only the last one in the dictionary.
            For Each item As ToolStripItemLabelComboBox In host.Control.TreeListMenuStrip.Items.OfType(Of ToolStripItemLabelComboBox)()
                menuCombos(item.Label.Text) = item.ComboBox
            Next
            Assert.Equal(New Object() {"Gauge", "CMM"}, menuCombos("Method").Items.Cast(Of Object)().ToArray())
            Assert.Equal(New Object() {"4.0"}, menuCombos("AQL").Items.Cast(Of Object)().ToArray())
            ' The Classification combo holds four items even though no list was assigned to it
            ' here.
            Assert.Equal(4, menuCombos("Classification").Items.Count)

            ' Assigning Nothing reads back as an empty array, not Nothing, and it also empties the
            ' menu combo, so both views of the list stay in step.
            host.Control.Methods = Nothing
            Assert.Empty(host.Control.Methods)
            Assert.Equal(0, menuCombos("Method").Items.Count)
        End Using
    End Sub

End Class
