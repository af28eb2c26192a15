''' <summary>
''' The control's jobs that run through the property grid.
''' </summary>
Public Class GridTests

    ''' <summary>
    ''' The editors are found by row name among the grid's child controls.
    ''' </summary>
    Private Shared Function Editor(ByVal host As HostedControl, ByVal rowName As String) As Control
        Return host.Control.PropertyGrid.Controls(rowName)
    End Function

    ''' <summary>
    ''' Selects the annotation's first characteristic so the grid shows it, then discards the events
    ''' the selection raised. Each test then compares only the events from its own edits.
    ''' </summary>
    Private Shared Function SelectCharacteristic(ByVal host As HostedControl, ByVal annotationName As String) As ExtDrariViaCharacteristic
        Dim characteristic As ExtDrariViaCharacteristic = TestDrawing.Annotation(host.Drawing, annotationName).Children(0)
        host.Control.SelectItem(host.NodeOf(characteristic).Id)
        host.Events()
        Return characteristic
    End Function

    <Fact>
    Public Sub GridShowsTheSelectedCharacteristic()
        Using host As New HostedControl()
            Dim gtol As ExtDrariViaCharacteristic = SelectCharacteristic(host, "GTOL1")
            ' In the test drawing, GTOL1's characteristic is number 3, Critical, and lies in
            ' Drawing View1.
            Assert.Equal("3", Editor(host, "rowCharNumber").Text)
            Assert.Equal(gtol.ValueString, Editor(host, "rowValue").Text)
            Assert.Equal(RalriLor.GDT_FRAMES_FONT, Editor(host, "rowValue").Font.OriginalFontName)
            Assert.True(CType(Editor(host, "rowSelected"), CheckBox).Checked)
            Assert.Equal(ExtAttributeClassification_e.Critical, CType(Editor(host, "rowClassification"), ComboBox).SelectedItem)
            Assert.Equal("Drawing View1", Editor(host, "rowView").Text)

            SelectCharacteristic(host, "D2@Drawing View1")
            Assert.Equal("2X R3.00", Editor(host, "rowValue").Text)
            ' The value editor's font follows the selected characteristic: GDT_FRAMES_FONT for the
            ' GTOL, GDT_NOFRAMES_FONT for the dimension.
            Assert.Equal(RalriLor.GDT_NOFRAMES_FONT, Editor(host, "rowValue").Font.OriginalFontName)
        End Using
    End Sub

    <Fact>
    Public Sub EditsWriteTheCharacteristicAndRaiseTheirEvents()
        Using host As New HostedControl()
            Dim characteristic As ExtDrariViaCharacteristic = SelectCharacteristic(host, "D2@Drawing View1")

            Editor(host, "rowValue").Text = "2X R3.20"
            ' An edit is committed either by CloseEditor or by Enter.
            host.Control.PropertyGrid.CloseEditor()
            Assert.Equal("2X R3.20", characteristic.ValueString)
            Editor(host, "rowPlusTol").Text = "0.05"
            Raise(Editor(host, "rowPlusTol"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("+0.05", characteristic.PlusTolValueStr)
            ' After the commit, the tolerance box shows the signed "+0.05", so the editor is
            ' refreshed from the characteristic.
            Assert.Equal("+0.05", Editor(host, "rowPlusTol").Text)
            ' Value and tolerance edits are reported on the ExtDimension with its number #2. The
            ' Key and Reference changes below are reported on the ExtCADAnnotation instead.
            Assert.Equal(New String() {"DataChanged ExtDimension ""D2@Drawing View1"" #2 field=ValueString", "DataChanged ExtDimension ""D2@Drawing View1"" #2 field=PlusTolValueStr"}, host.Events())

            CType(Editor(host, "rowKey"), CheckBox).Checked = True
            CType(Editor(host, "rowReference"), CheckBox).Checked = True
            Assert.True(characteristic.Key)
            ' Ticking Key also sets the prefix "K".
            Assert.Equal("K", characteristic.AttributePrefix)
            Assert.True(characteristic.Reference)
            Assert.Equal(New String() {"DataChanged ExtCADAnnotation ""D2@Drawing View1"" field=Key", "DataChanged ExtCADAnnotation ""D2@Drawing View1"" field=Reference"}, host.Events())

            CType(Editor(host, "rowClassification"), ComboBox).SelectedItem = ExtAttributeClassification_e.Major
            Assert.Equal(ExtAttributeClassification_e.Major, characteristic.Classification)
            CType(Editor(host, "rowAQL"), ComboBox).SelectedItem = "2.5"
            Assert.Equal("2.5", characteristic.AQL)
            ' Only the AQL change raises an event; the classification change raises none.
            Assert.Equal(New String() {"DataChanged ExtDimension ""D2@Drawing View1"" #2 field=AQL"}, host.Events())

            ' a method or process typed in joins its list; a known one does not
            Dim method As ComboBox = Editor(host, "rowMethod")
            method.Text = "Height gauge"
            Raise(method, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Editor(host, "rowProcess").Text = "Milling"
            host.Control.PropertyGrid.CloseEditor()
            Assert.Equal("Height gauge", characteristic.InspectionMethod)
            Assert.Equal("Milling", characteristic.Process)
            ' Only one event follows: InspectionMethodsChanged with the full method list and the
            ' new entry last. The process edit raises no event of its own.
            Assert.Equal(New String() {"InspectionMethodsChanged Caliper, CMM, Visual, Height gauge"}, host.Events())

            ' Quantity takes digits 1 to 9 only
            Dim letter As New KeyPressEventArgs("a"c)
            Raise(Editor(host, "rowQty"), "OnKeyPress", letter)
            ' Handled set to True means the keystroke is rejected.
            Assert.True(letter.Handled)
            Dim digit As New KeyPressEventArgs("3"c)
            Raise(Editor(host, "rowQty"), "OnKeyPress", digit)
            Assert.False(digit.Handled)
            Editor(host, "rowQty").Text = "3"
            host.Control.PropertyGrid.CloseEditor()
            ' The quantity is stored as AttributeOccurrences and reported on the annotation.
            Assert.Equal(3, characteristic.AttributeOccurrences)
            Assert.Equal(New String() {"DataChanged ExtCADAnnotation ""D2@Drawing View1"" field=Quantity"}, host.Events())

            ' read-only rows cannot be edited
            Assert.True(CType(Editor(host, "rowCharNumber"), TextBox).ReadOnly)
            Assert.False(Editor(host, "rowUnits").Enabled)
            Assert.False(Editor(host, "rowSheet").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClearingSelectedRenumbersAndDeletesTheAnnotation()
        Using host As New HostedControl()
            Dim characteristic As ExtDrariViaCharacteristic = SelectCharacteristic(host, "D2@Drawing View1")
            ' Unticking clears this number and renumbers the rest, so GTOL1 moves from 3 to 2. The
            ' events come in this order: the characteristic deleted, a renumbering BalloonDocument
            ' with bypassPMPage=True, the annotation deleted, then the Selected change.
            CType(Editor(host, "rowSelected"), CheckBox).Checked = False

            Assert.Equal("", characteristic.AttributeNumber)
            Assert.Equal("2", TestDrawing.Annotation(host.Drawing, "GTOL1").Children(0).AttributeNumber)
            Assert.Equal(New String() {"ItemDeleted ExtDimension ""D2@Drawing View1"" #2", "BalloonDocument bypassPMPage=True", "ItemDeleted ExtCADAnnotation ""D2@Drawing View1""", "DataChanged ExtCADAnnotation ""D2@Drawing View1"" field=Selected"}, host.Events())

            CType(Editor(host, "rowSelected"), CheckBox).Checked = True
            ' Ticking again restores number 2 and adds the annotation back. Contains is used so
            ' that other events in the same batch do not matter.
            Assert.Equal("2", characteristic.AttributeNumber)
            Assert.Contains("ItemAdded ExtCADAnnotation ""D2@Drawing View1""", host.Events())
        End Using
    End Sub

    <Fact>
    Public Sub UpdateDataControlsNumbersFromStartWithPrefixesAndSubLevels()
        Using host As New HostedControl()
            Dim grouped As ArrayList = TestDrawing.Annotation(host.Drawing, "D1@Drawing View1").Children
            For Each characteristic As ExtDrariViaCharacteristic In grouped
                ' SubLevel 2 adds a level to the numbers, so with start 10 and prefix "P" the two
                ' grouped characteristics become P10.1.1 and P10.1.2.
                characteristic.SubLevel = 2
            Next
            Dim gtol As ExtDrariViaCharacteristic = TestDrawing.Annotation(host.Drawing, "GTOL1").Children(0)
            gtol.Key = True
            host.Control.StartNumber = 10
            host.Control.Prefix = "P"
            host.Events()
            host.Control.UpdateDataControls()

            Assert.Equal("P10.1.1", CType(grouped(0), ExtDrariViaCharacteristic).AttributeNumberWithText)
            Assert.Equal("P10.1.2", CType(grouped(1), ExtDrariViaCharacteristic).AttributeNumberWithText)
            ' Counting from 10 in the order seen in the other tests (D1, D2, GTOL1), the GTOL gets
            ' 12, and Key replaces the "P" prefix with "K".
            Assert.Equal("K12", gtol.AttributeNumberWithText)
            ' D3 on Drawing View2 is left without a number.
            Assert.Equal("", TestDrawing.Annotation(host.Drawing, "D3@Drawing View2").Children(0).AttributeNumber)
            ' UpdateDataControls raises a single event, a BalloonDocument with bypassPMPage=True.
            Assert.Equal(New String() {"BalloonDocument bypassPMPage=True"}, host.Events())
        End Using
    End Sub

End Class
