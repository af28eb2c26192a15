Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The data model's jobs, called as a host calls them.
''' </summary>
Public Class DataModelTests

    ''' <summary>
    ''' Every annotation built here starts as Unassigned. The tests then check the type it takes
    ''' from its linked characteristics, which is Dimension in one case and Feature in another.
    ''' </summary>
    Private Shared Function NewAnnotation(ByVal parent As ExtCADObject, ByVal guid As String) As ExtCADAnnotation
        Return New ExtCADAnnotation(parent, "Annotation " & guid, guid, ExtAttributeType_e.Unassigned)
    End Function

    ''' <summary>
    ''' SubGroup is set before linking because the link files the characteristic into the group its
    ''' SubGroup names. The default 0 puts every linked characteristic into the first group.
    ''' </summary>
    Private Shared Function Link(ByVal annotation As ExtCADObject, ByVal characteristic As ExtDrariViaCharacteristic, Optional ByVal subGroup As Integer = 0) As ExtDrariViaCharacteristic
        characteristic.SubGroup = subGroup
        ExtCADObject.LinkChildAndParent(annotation, characteristic)
        Return characteristic
    End Function

    <Fact>
    Public Sub ConstructorsAndLinksBuildTheTree()
        ' Each constructor is given its parent and registers the new object with it, so sheet,
        ' view and annotation appear in their parents' lists without a link call. Characteristics
        ' are built with Nothing and linked separately.
        Dim drawing As New ExtCADDrawing(Nothing, "Part.dwg", "DOC")
        Dim sheet As New ExtSheet(drawing, "Sheet1", "S1", 1)
        Dim view As New ExtView(sheet, "Front", "V1", 1)
        Dim annotation As ExtCADAnnotation = NewAnnotation(view, "A1")
        Dim first As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "D1", "C1"))
        Dim second As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "D2", "C2"))

        Assert.Same(sheet, drawing.Sheets(0))
        Assert.Same(view, sheet.Views(0))
        Assert.Same(annotation, view.CADAnnotations(0))
        Assert.Same(annotation, first.Parent)
        ' Linking a Dimension turns the Unassigned annotation into a Dimension.
        Assert.Equal(ExtAttributeType_e.Dimension, annotation.Type)
        Assert.Same(first, ExtCADObject.GetFirstChild(annotation))
        ' Both characteristics have SubGroup 0, so both land in group 0 in link order.
        ' SubGroupIndex is the position inside that group, so second has index 1.
        Assert.Equal(New Object() {first, second}, annotation.GetGroupedChildren()(0).ToArray())
        Assert.Equal(1, second.SubGroupIndex)

        ' Unlinking clears Parent, drops the characteristic from Children and moves the remaining
        ' member's index down from 1 to 0.
        ExtCADObject.UnLinkChildAndParent(first)
        Assert.Null(first.Parent)
        Assert.Equal(New Object() {second}, annotation.Children.ToArray())
        Assert.Equal(0, second.SubGroupIndex)

        ' Setting BalloonGUID on the drawing's only annotation is enough to make
        ' HasBalloonedCADAnnotations True.
        Assert.False(drawing.HasBalloonedCADAnnotations())
        annotation.BalloonGUID = "B1"
        Assert.True(drawing.HasBalloonedCADAnnotations())
    End Sub

    <Fact>
    Public Sub AnnotationGroupsBySubGroupAndTakesTheMixedType()
        Dim annotation As ExtCADAnnotation = NewAnnotation(Nothing, "A1")
        Dim a As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "a", "a"), 0)
        Dim b As ExtDrariViaCharacteristic = Link(annotation, New ExtGTOL(Nothing, "b", "b"), 1)
        ' a SubGroup past the end lands in the group it names
        Dim c As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "c", "c"), 5)

        ' A Dimension and a GTOL under one annotation give it the type Feature.
        Assert.Equal(ExtAttributeType_e.Feature, annotation.Type)
        ' SubGroup 5, with only groups 0 and 1 filled, still yields six groups numbered 0 to 5.
        ' Groups 2 to 4 are empty and c sits alone in group 5.
        Assert.Equal(6, annotation.GetGroupedChildren().Count)
        Assert.Equal(New Object() {c}, annotation.GetGroupedChildren()(5).ToArray())
        Assert.Equal(New Object() {b}, annotation.GetGroupedChildrenWithID(1).ToArray())
        ' Asking for a group number past the last one returns an empty collection instead of
        ' throwing.
        Assert.Empty(annotation.GetGroupedChildrenWithID(7))

        ' InsertChild takes a group number and renumbers every group
        Dim d As New ExtNote(Nothing, "d", "d")
        ' d joins group 1 ahead of b, so Children becomes a, d, b, c and b moves to index 1 within
        ' its group. c keeps SubGroup 5.
        annotation.InsertChild(d, 1)
        Assert.Equal(New Object() {a, d, b, c}, annotation.Children.ToArray())
        Assert.Equal(1, b.SubGroupIndex)
        Assert.Equal(5, c.SubGroup)

        ' an unknown characteristic: its group number comes back, the groups stay
        Dim stranger As New ExtDimension(Nothing, "x", "x")
        stranger.SubGroup = 1
        ' The 4 children are still a, d, b and c, since stranger was never linked.
        Assert.Equal(1, annotation.RemoveChild(stranger))
        Assert.Equal(4, annotation.Children.Count)
        ' any other object goes to the plain child list
        Assert.Equal(-1, annotation.RemoveChild(New ExtView(Nothing, "v", "v", 1)))
    End Sub

    <Fact>
    Public Sub EqualsByGuidButNeverForCharacteristics()
        ' Non-characteristic objects compare by GUID only. Two sheets with GUID "S1" but different
        ' names and indexes are equal, while two sheets with an empty GUID are unequal even when
        ' every field matches.
        Assert.True(New ExtSheet(Nothing, "A", "S1", 1).Equals(New ExtSheet(Nothing, "B", "S1", 2)))
        Assert.False(New ExtSheet(Nothing, "A", "", 1).Equals(New ExtSheet(Nothing, "A", "", 1)))
        Dim note As New ExtNote(Nothing, "n", "G")
        ' Characteristics compare by instance: two notes with the same GUID "G" are unequal, and a
        ' note equals only itself.
        Assert.False(New ExtNote(Nothing, "n", "G").Equals(note))
        Assert.True(note.Equals(note))
    End Sub

    <Fact>
    Public Sub SortChildrenClockwiseAndCounterclockwise()
        Dim drawing As New ExtCADDrawing(Nothing, "d", "D")
        ' The sheets and views are created out of order, so the sort has to reorder them.
        Dim sheet2 As New ExtSheet(drawing, "S2", "S2", 2)
        Dim sheet1 As New ExtSheet(drawing, "S1", "S1", 1)
        Dim low As New ExtView(sheet1, "low", "V1", 1) With {.Theta = 10}
        Dim high As New ExtView(sheet1, "high", "V2", 2) With {.Theta = 20}
        Dim annotation As ExtCADAnnotation = NewAnnotation(sheet1, "A")

        ' Sorting from the drawing also reorders each sheet's children. Clockwise puts sheet1
        ' before sheet2 and, inside sheet1, puts the annotation first and then the views by
        ' falling Theta (20 before 10).
        ExtCADObject.SortChildren(drawing, New ExtCADObjectSorter(ExtAttributeSort_e.Clockwise))
        Assert.Equal(New Object() {sheet1, sheet2}, drawing.Children.ToArray())
        Assert.Equal(New Object() {annotation, high, low}, sheet1.Children.ToArray())

        ' Counterclockwise still puts the annotation first but orders the views by rising Theta
        ' (10 before 20).
        ExtCADObject.SortChildren(drawing, New ExtCADObjectSorter(ExtAttributeSort_e.Counterclockwise))
        Assert.Equal(New Object() {annotation, low, high}, sheet1.Children.ToArray())
    End Sub

    <Fact>
    Public Sub CopyLinkedInsertedAndDetached()
        Dim annotation As ExtCADAnnotation = NewAnnotation(Nothing, "A")
        Dim original As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "d", "d"), 0)
        Link(annotation, New ExtDimension(Nothing, "e", "e"), 1)

        ' A linked copy is placed in the original's group right after it. Passing True as the
        ' third argument puts the copy at the front of the group instead.
        Dim linked As ExtDrariViaCharacteristic = ExtDrariViaCharacteristic.Copy(original, True)
        Assert.Equal(New Object() {original, linked}, annotation.GetGroupedChildren()(0).ToArray())
        Dim inserted As ExtDrariViaCharacteristic = ExtDrariViaCharacteristic.Copy(original, True, True)
        Assert.Same(inserted, annotation.GetGroupedChildren()(0)(0))
        ' An unlinked copy has no parent but keeps the runtime type ExtDimension. The count of 4
        ' is the two characteristics linked at the start plus the two linked copies.
        Dim detached As ExtDrariViaCharacteristic = ExtDrariViaCharacteristic.Copy(original, False)
        Assert.Null(detached.Parent)
        Assert.IsType(Of ExtDimension)(detached)
        Assert.Equal(4, annotation.Children.Count)
    End Sub

    <Fact>
    Public Sub PreserveIsUpdatedAndBalloonNumber()
        Dim original As New ExtNote(Nothing, "n", "1") With {.AttributeNumber = "3", .Comment = "c", .Key = True, .AQL = "1.0", .Classification = ExtAttributeClassification_e.Minor, .PlusTolValueStr = "0.1"}
        Dim updated As New ExtNote(Nothing, "n", "2") With {.ValueString = "new"}

        ' With True, the number, Key and tolerance are copied, and the tolerance gains a "+" sign.
        ' AQL and Classification stay the updated note's own values, "" and Critical.
        ExtDrariViaCharacteristic.Preserve(original, updated, True)
        Assert.Equal("3", updated.AttributeNumber)
        Assert.True(updated.Key)
        Assert.Equal("+0.1", updated.PlusTolValueStr)
        ' clearing keeps the updated object's own sampling data and classification
        Assert.Equal("", updated.AQL)
        Assert.Equal(ExtAttributeClassification_e.Critical, updated.Classification)
        ' With False, the sampling data is copied too, so AQL becomes "1.0".
        ExtDrariViaCharacteristic.Preserve(original, updated, False)
        Assert.Equal("1.0", updated.AQL)

        ' IsUpdated is True while the value strings differ ("" against "new") and False once they
        ' match. The GUIDs "1" and "2" still differ at that point, so the GUID plays no part in
        ' the result.
        Assert.True(original.IsUpdated(updated))
        original.ValueString = "new"
        Assert.False(original.IsUpdated(updated))

        ' The number "7" and the prefix "K" are stored separately, and AttributeNumberWithText
        ' puts the prefix first: "K7".
        ExtDrariViaCharacteristic.GenerateBalloonNumber(updated, "7", "K")
        Assert.Equal("K7", updated.AttributeNumberWithText)
    End Sub

    <Fact>
    Public Sub StateDrivesSelectedAndTheParent()
        Dim annotation As ExtCADAnnotation = NewAnnotation(Nothing, "A")
        Dim a As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "a", "a"))
        Dim b As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "b", "b"))

        ' The annotation's State follows its two children. It stays Selected while at least one
        ' child is Selected and turns NotSelected only when both are.
        a.State = ExtCADObjectState.NotSelected
        Assert.False(a.Selected)
        Assert.Equal(ExtCADObjectState.Selected, annotation.State)
        b.State = ExtCADObjectState.NotSelected
        Assert.Equal(ExtCADObjectState.NotSelected, annotation.State)
        a.State = ExtCADObjectState.Selected
        Assert.True(a.Selected)
        Assert.Equal(ExtCADObjectState.Selected, annotation.State)
        ' Selected is True only for the Selected state, so NewlyDetected counts as not selected.
        b.State = ExtCADObjectState.NewlyDetected
        Assert.False(b.Selected)
    End Sub

    <Fact>
    Public Sub ToleranceSigns()
        Dim dimension As New ExtDimension(Nothing, "d", "d")
        ' An unsigned tolerance gains a sign: "+" on the plus side and "-" on the minus side. A
        ' value already signed keeps its sign, "0" gets none, and text such as "MAX" is kept as
        ' typed.
        dimension.PlusTolValueStr = "0.1"
        dimension.MinusTolValueStr = "0.2"
        Assert.Equal("+0.1", dimension.PlusTolValueStr)
        Assert.Equal("-0.2", dimension.MinusTolValueStr)
        dimension.PlusTolValueStr = "-0.1"
        dimension.MinusTolValueStr = "0"
        Assert.Equal("-0.1", dimension.PlusTolValueStr)
        Assert.Equal("0", dimension.MinusTolValueStr)
        dimension.PlusTolValueStr = "MAX"
        Assert.Equal("MAX", dimension.PlusTolValueStr)
    End Sub

    <Fact>
    Public Sub MergeChildrenAndCopyChildNumbering()
        Dim annotation As ExtCADAnnotation = NewAnnotation(Nothing, "A")
        Dim first As ExtDrariViaCharacteristic = Link(annotation, New ExtDimension(Nothing, "a", "a"))
        first.AttributeNumber = "4.1"
        Link(annotation, New ExtDimension(Nothing, "b", "b"))
        Link(annotation, New ExtDimension(Nothing, "c", "c"))

        ' Merging folds the three group-0 characteristics into the first one. Its
        ' AttributeOccurrences becomes 3 and its number "4.1" is cut back to the base "4".
        annotation.MergeChildren()
        Assert.Equal(New Object() {first}, annotation.Children.ToArray())
        Assert.Equal(3, first.AttributeOccurrences)
        Assert.Equal("4", first.AttributeNumber)

        ' Copying with occurrences minus one (2) makes two more characteristics and numbers all
        ' three 4.1, 4.2 and 4.3. The first returns to a single occurrence, which undoes the
        ' merge.
        annotation.CopyChild(first, first.AttributeOccurrences - 1)
        Dim numbers As New List(Of String)
        For Each characteristic As ExtDrariViaCharacteristic In annotation.Children
            numbers.Add(characteristic.AttributeNumber)
        Next
        Assert.Equal(New String() {"4.1", "4.2", "4.3"}, numbers.ToArray())
        Assert.Equal(1, first.AttributeOccurrences)
    End Sub

    <Fact>
    Public Sub SplitNoteByLinesOrCriteriaAndMerge()
        ' The value holds an LF line break, an empty line and then a CRLF line break.
        Dim note As New ExtNote(Nothing, "Note", "N") With {.AttributeNumber = "5.2", .ValueString = "DEBURR" & vbLf & vbLf & "BREAK EDGES" & vbCrLf & "PAINT"}

        ' With Nothing as the criteria, the note is split at line breaks and the empty line is
        ' dropped, giving three parts. The base "5" comes from "5.2": the first part takes the
        ' bare base, the next ones 5.1 and 5.2.
        Dim byLines As ArrayList = ExtNoteProcessor.SplitNote(note, Nothing)
        Assert.Equal(New String() {"5:DEBURR", "5.1:BREAK EDGES", "5.2:PAINT"}, Texts(byLines))
        Assert.NotSame(note, byLines(0))
        ' The parts are new objects, and the source note keeps its own number.
        Assert.Equal("5.2", note.AttributeNumber)

        ' A regular expression splits the note at each match and removes the match with the
        ' whitespace around it. The empty line stays inside the first part because only the
        ' criterion splits here.
        Dim byCriteria As ArrayList = ExtNoteProcessor.SplitNote(note, "\s*EDGES\s*")
        Assert.Equal(New String() {"5:DEBURR" & vbLf & vbLf & "BREAK", "5.1:PAINT"}, Texts(byCriteria))

        ' Merging joins the values with Environment.NewLine and takes the base number "5". An
        ' empty list gives Nothing.
        Dim merged As ExtNote = ExtNoteProcessor.MergeNotes(byLines)
        Assert.Equal("5", merged.AttributeNumber)
        Assert.Equal("DEBURR" & Environment.NewLine & "BREAK EDGES" & Environment.NewLine & "PAINT", merged.ValueString)
        Assert.Null(ExtNoteProcessor.MergeNotes(New ArrayList))
    End Sub

    <Fact>
    Public Sub PropertyCollectionFindsAndSerializes()
        Dim properties As New ExtPropertyCollection
        properties.Add(New ExtProperty With {.Name = "Material", .Value = "Steel", .configuration = "", .PropertySource = propertySource_e.DrawingCustom})
        properties.Add(New ExtProperty With {.Name = "Material", .Value = "Brass", .configuration = "Alt", .PropertySource = propertySource_e.ReferencedModelConfigSpecific})

        ' Find and FindIndex match name, configuration and source together. Material with "" under
        ' DrawingSummary misses because the source differs, and the lower-case "material" misses,
        ' so names are compared case-sensitively.
        Assert.Equal("Brass", properties.Find("Material", "Alt", propertySource_e.ReferencedModelConfigSpecific).Value)
        Assert.Equal(1, properties.FindIndex("Material", "Alt", propertySource_e.ReferencedModelConfigSpecific))
        Assert.Null(properties.Find("Material", "", propertySource_e.DrawingSummary))
        Assert.Equal(-1, properties.FindIndex("material", "", propertySource_e.DrawingCustom))

        Dim text As String = Nothing
        ' SerializeObject writes into the ByRef string and returns True. The two-argument form
        ' serializes the collection it is given rather than itself, so both texts are equal.
        Assert.True(properties.SerializeObject(text))
        Dim other As String = Nothing
        Assert.True(New ExtPropertyCollection().SerializeObject(other, properties))
        Assert.Equal(text, other)
        ' Deserializing rebuilds both entries in their original order, and they can be read
        ' through the default indexer or Item.
        Dim copy As ExtPropertyCollection = ExtPropertyCollection.DeserializeObject(text)
        Assert.Equal(2, copy.Count)
        Assert.Equal("Steel", copy(0).Value)
        Assert.Equal(propertySource_e.ReferencedModelConfigSpecific, copy.Item(1).PropertySource)
    End Sub

    <Fact>
    Public Sub DeserializeOfTextThatIsNotXmlGivesNothing()
        Using New DialogCloser()
            ' Text that is not XML gives Nothing rather than an exception.
            Assert.Null(ExtPropertyCollection.DeserializeObject("not xml"))
        End Using
    End Sub

    <Fact>
    Public Sub XmlRoundTripKeepsTheTreeAndItsGroups()
        ' After the round trip the links must be rebuilt: the sheet points back to the drawing,
        ' the annotation sits under a view of that sheet, and its two characteristics form one
        ' group. The whole drawing holds seven characteristics.
        Dim drawing As ExtCADDrawing = TestDrawing.RoundTrip(TestDrawing.Load())

        Dim sheet As ExtSheet = CType(drawing.Sheets(0), ExtSheet)
        Assert.Same(drawing, sheet.Parent)
        Dim dimension As ExtCADAnnotation = TestDrawing.Annotation(drawing, "D1@Drawing View1")
        Assert.Same(sheet, dimension.Parent.Parent)
        Assert.Equal(1, dimension.GetGroupedChildren().Count)
        Assert.Equal(2, dimension.GetGroupedChildren()(0).Count)
        Assert.Equal(7, DrariViaExample.Program.Characteristics(drawing).Count)

        ' numbering works on the groups again
        Dim first As ExtDrariViaCharacteristic = CType(dimension.Children(0), ExtDrariViaCharacteristic)
        first.AttributeNumber = "1"
        dimension.MergeChildren()
        Assert.Equal(2, first.AttributeOccurrences)
        ' Merging and copying after the round trip number the second child "1.2", as they would
        ' before serialization.
        dimension.CopyChild(first, 1)
        Assert.Equal("1.2", CType(dimension.Children(1), ExtDrariViaCharacteristic).AttributeNumber)
    End Sub

    <Fact>
    Public Sub ResuscitateFilesAReadCharacteristicIntoItsGroup()
        Dim drawing As ExtCADDrawing
        ' A plain XmlSerializer, given the characteristic types as extra types, skips the rebuild
        ' step. The annotation therefore has children but no groups until each child gets its
        ' Parent and is resuscitated.
        Using reader As New IO.StreamReader(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "drawing.xml"))
            drawing = New Xml.Serialization.XmlSerializer(GetType(ExtCADDrawing), DrariViaExample.Program.CharacteristicTypes).Deserialize(reader)
        End Using
        Dim view As ExtView = CType(CType(drawing.Sheets(0), ExtSheet).Views(0), ExtView)
        Dim dimension As ExtCADAnnotation = view.CADAnnotations(0)
        Assert.Empty(dimension.GetGroupedChildren())

        ' The loop runs over a copy of Children so that it is not disturbed if resuscitate changes
        ' that list.
        For Each characteristic As ExtDrariViaCharacteristic In New ArrayList(dimension.Children)
            characteristic.Parent = dimension
            characteristic.resuscitate()
        Next
        Assert.Equal(2, dimension.GetGroupedChildren()(0).Count)
        ' After refiling, both children sit in group 0 in their list order, and the second has
        ' index 1.
        Assert.Equal(1, CType(dimension.Children(1), ExtDrariViaCharacteristic).SubGroupIndex)

        ' refiling twice, or a characteristic without an annotation, changes nothing
        CType(dimension.Children(0), ExtDrariViaCharacteristic).resuscitate()
        Assert.Equal(2, dimension.Children.Count)
        ' A note built with a view as parent stays out of the view's children, and resuscitate
        ' leaves its Parent on the view without filing it anywhere.
        Dim loose As New ExtNote(view, "loose", "L")
        loose.resuscitate()
        Assert.Same(view, loose.Parent)
        Assert.Empty(view.Children.OfType(Of ExtNote)())
    End Sub

    ''' <summary>
    ''' The column carries only a Name, so the record has to choose its cell by column name. No tree
    ''' list is involved.
    ''' </summary>
    Private Shared Function CellValue(ByVal record As TreeList.IVirtualTreeListData, ByVal columnName As String) As Object
        Dim info As New VirtualTreeGetCellValueInfo(New TreeListColumn With {.Name = columnName})
        record.VirtualTreeGetCellValue(info)
        Return info.CellData
    End Function

    ''' <summary>
    ''' The value is passed on as given, so the record must convert text itself, as the writes below
    ''' show.
    ''' </summary>
    Private Shared Sub SetCellValue(ByVal record As TreeList.IVirtualTreeListData, ByVal columnName As String, ByVal value As Object)
        record.VirtualTreeSetCellValue(New VirtualTreeSetCellValueInfo(New TreeListColumn With {.Name = columnName}, value))
    End Sub

    <Fact>
    Public Sub EachClassServesItsColumns()
        Dim drawing As New ExtCADDrawing(Nothing, "Part.dwg", "DOC", "C:\Part.dwg")
        Dim sheet As New ExtSheet(drawing, "Sheet1", "S1", 1)
        Dim view As New ExtView(sheet, "Front", "V1", 3)
        Dim annotation As New ExtCADAnnotation(view, "Note", "A1", ExtAttributeType_e.Note)
        Dim note As New ExtNote(Nothing, "Note", "N1") With {.AttributeNumber = "2", .ValueString = "PAINT"}

        ' Each class answers its own field constants and also the GUID and Name fields shared
        ' through ExtCADObject.
        Assert.Equal("C:\Part.dwg", CellValue(drawing, ExtCADDocument.PATH_Field))
        Assert.Equal("DOC", CellValue(drawing, ExtCADObject.GUID_Field))
        Assert.Equal(1, CellValue(sheet, ExtSheet.Index_Field))
        Assert.Equal(3, CellValue(view, ExtView.Index_Field))
        Assert.Equal(ExtAttributeType_e.Note, CellValue(annotation, ExtCADAnnotation.TYPE_Field))
        Assert.Equal("Note", CellValue(annotation, ExtCADObject.Name_Field))
        Assert.Equal("2", CellValue(note, ExtDrariViaCharacteristic.CharNo_Field))
        Assert.Equal("PAINT", CellValue(note, ExtDrariViaCharacteristic.ValueString_Field))
        ' a characteristic shows no name: its row shows number and value
        Assert.Null(CellValue(note, ExtCADObject.Name_Field))

        ' Writes convert text: "4" becomes SheetIndex 4 and "1" becomes the enum value GTOL. A
        ' Name write on a characteristic is ignored, so its Name stays "Note".
        SetCellValue(drawing, ExtCADDocument.PATH_Field, "D:\New.dwg")
        SetCellValue(sheet, ExtSheet.Index_Field, "4")
        SetCellValue(view, ExtCADObject.Name_Field, "Top")
        SetCellValue(annotation, ExtCADAnnotation.TYPE_Field, "1")
        SetCellValue(note, ExtDrariViaCharacteristic.CharNo_Field, "9")
        SetCellValue(note, ExtDrariViaCharacteristic.ValueString_Field, "BLUE")
        SetCellValue(note, ExtCADObject.Name_Field, "ignored")
        Assert.Equal("D:\New.dwg", drawing.Path)
        Assert.Equal(4, sheet.SheetIndex)
        Assert.Equal("Top", view.Name)
        Assert.Equal(ExtAttributeType_e.GTOL, annotation.Type)
        Assert.Equal("9", note.AttributeNumber)
        Assert.Equal("BLUE", note.ValueString)
        Assert.Equal("Note", note.Name)
    End Sub

    <Fact>
    Public Sub CommonModule_FontConversionsAndNumberHelpers()
        Dim text As String = "2X 45° (REF) 10"
        ' Converting to the P22 font and back must return the input unchanged, including the
        ' degree sign and the brackets.
        Assert.Equal(text, ExtCommonModule.ConvertCharactersFromP22Font(ExtCommonModule.ConvertCharactersForP22Font(text)))
        Assert.Equal(",±", ExtCommonModule.ConvertCharactersFromP22FontForNetInspect(ChrW(&HE005) & ","))
        Dim diameter As String = ExtCommonModule.AddDimensionSymbol("10", ExtAttributeSubType_e.Diameter)
        ' RemoveDimensionSymbol edits its ByRef argument back to "10" and returns True because it
        ' found a symbol to remove.
        Assert.True(ExtCommonModule.RemoveDimensionSymbol(diameter, ExtAttributeSubType_e.Diameter))
        Assert.Equal("10", diameter)

        ' IncrementStringNumber raises the last part, turning "1.2" into "1.3". AdjustStringNumber
        ' adds -0.1 to 3, giving "2.9".
        Assert.Equal("1.3", ExtCommonModule.IncrementStringNumber("1.2"))
        Assert.Equal("2.9", ExtCommonModule.AdjustStringNumber("3", -0.1))
        ' 2.99 times 16 is 47.84, nearest 48 sixteenths, which is exactly 3.
        Assert.Equal("3", ExtCommonModule.GetRoundedFractionS(2.99D, 16))
        Assert.Equal(4, ExtCommonModule.GetFractionalPrecision(16, 0.25))
    End Sub

End Class
