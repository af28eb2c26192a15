''' <summary>
''' Holds its characteristics in numbered groups. A characteristic's SubGroup picks the group,
''' and SubGroupIndex is its position inside that group. Any other kind of child goes to the
''' base child list.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
    Public Class ExtCADAnnotation
    Inherits ExtCADObject

    Public Const TYPE_Field As String = "Type"
    Private mType As ExtAttributeType_e
    Private mBalloonGUID As String = Nothing
    Private mGroupedChildren As List(Of ArrayList) = Nothing   ' used primarily for grouping characteristics

    ''' <summary>
    ''' Parent is Nothing here, so the base constructor registers with no parent. The group list
    ''' is created so that DrariViaCharacteristics can fill it after construction.
    ''' </summary>
    Private Sub New()
        MyBase.New(Nothing, "", "")
        mBalloonGUID = ""
        mGroupedChildren = New List(Of ArrayList)
    End Sub

    Sub New(ByVal parent As ExtCADObject, ByVal CADCharacteristicName As String, ByVal guid As String, ByVal type As ExtAttributeType_e)
        ' The base constructor already hands this object to parent.AddChild, before mType,
        ' mBalloonGUID and the group list below are set.
        MyBase.New(parent, CADCharacteristicName, guid)
        mType = type

        'by default set to empty string - indicates that there is not an associated ballon defined in the document
        mBalloonGUID = ""
        mGroupedChildren = New List(Of ArrayList)
    End Sub

    ''' <summary>
    ''' This is the serialized form of the groups: group 0 first, and each group in index order.
    ''' Reading it builds a new list on every call, so adding to that list does not change the
    ''' groups. With no groups it returns the base child list itself.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(GetType(ExtDrariViaCharacteristic), ElementName:="ExtDrariViaCharacteristic")> _
    Public Property DrariViaCharacteristics() As ArrayList
        Get
            ' copy over the children by group number and group index
            Dim returnArray As New ArrayList

            If Not mGroupedChildren Is Nothing AndAlso mGroupedChildren.Count > 0 Then
                For Each grouping As ArrayList In mGroupedChildren
                    If Not grouping Is Nothing Then
                        For idx As Integer = 0 To grouping.Count - 1
                            returnArray.Add(grouping(idx))
                        Next
                    End If
                Next
            Else
                returnArray = MyBase.Children
            End If
            Return returnArray
        End Get
        Set(ByVal value As ArrayList)
            ' Every item is re-added through AddChild, so each characteristic's own SubGroup
            ' rebuilds the groups. Inside a group, items keep the order they arrive in.
            mGroupedChildren.Clear()
            If Not value Is Nothing Then
                For childIndex As Integer = 0 To value.Count - 1
                    Me.AddChild(value.Item(childIndex))
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore here leaves DrariViaCharacteristics as the only serialized path, so
    ''' characteristics are written once.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Overrides Property Children() As ArrayList
        Get
            Return Me.DrariViaCharacteristics
        End Get
        Set(ByVal value As ArrayList)
            Me.DrariViaCharacteristics = value
        End Set
    End Property

    Public Overrides Sub AddChild(ByRef child As Drarivia.ExtCADObject)
        Dim characteristic As ExtDrariViaCharacteristic = TryCast(child, ExtDrariViaCharacteristic)
        If Not characteristic Is Nothing Then
            characteristic.Parent = Me
            '4/10/2012 - to maintain backwards compatibility
            ' add the child to the corresponding child group -> create a group if it is non existent
            Dim group As ArrayList

            ' A SubGroup at or past the end adds empty groups up to it, so the characteristic
            ' lands in the group its SubGroup names. With 2 groups, SubGroup 5 lands in group 5.
            ' A negative SubGroup makes Item throw.
            Do While characteristic.SubGroup >= mGroupedChildren.Count
                mGroupedChildren.Add(New ArrayList)
            Loop
            group = mGroupedChildren.Item(characteristic.SubGroup)
            ' ArrayList.Add returns the new position, which becomes SubGroupIndex.
            characteristic.SubGroupIndex = group.Add(characteristic)
            ' make the callout the mixed feature type
            If Me.Type = ExtAttributeType_e.Unassigned Then
                Me.Type = characteristic.AttributeType
            ElseIf Me.Type <> characteristic.AttributeType Then
                Me.Type = ExtAttributeType_e.Feature
            End If
        Else
            MyBase.AddChild(child)
        End If
    End Sub

    Public Overrides Sub InsertChild(ByRef child As Drarivia.ExtCADObject, ByVal index As Integer)
        Dim characteristic As ExtDrariViaCharacteristic = TryCast(child, ExtDrariViaCharacteristic)
        If Not characteristic Is Nothing Then
            characteristic.Parent = Me
            ' Here index means a group number, not a list position. The renumbering pass below
            ' overwrites it.
            characteristic.SubGroup = index
            ' 4/10/2012 - to maintain backwards compatibility
            ' insert the child into the corresponding array list group
            If index >= 0 AndAlso index < mGroupedChildren.Count Then
                Dim group As ArrayList = mGroupedChildren.Item(index)

                If group Is Nothing Then
                    group = New ArrayList
                    group.Add(characteristic)
                Else
                    group.Insert(0, characteristic)
                End If
                mGroupedChildren.Item(index) = group
            Else
                Dim group As New ArrayList
                group.Add(characteristic)
                mGroupedChildren.Add(group)
            End If
            'reset the index parameters here
            For groupIndex As Integer = 0 To mGroupedChildren.Count - 1
                Dim group As ArrayList = mGroupedChildren.Item(groupIndex)

                For idx As Integer = 0 To group.Count - 1
                    Dim myCharacteristic As ExtDrariViaCharacteristic = group.Item(idx)
                    myCharacteristic.SubGroup = groupIndex
                    myCharacteristic.SubGroupIndex = idx
                Next
            Next

        Else
            MyBase.InsertChild(child, index)
        End If
    End Sub

    Public Overrides Function RemoveChild(ByRef child As Drarivia.ExtCADObject) As Integer
        Dim returnIndex As Integer = -1
        Dim characteristic As ExtDrariViaCharacteristic = TryCast(child, ExtDrariViaCharacteristic)
        If Not characteristic Is Nothing Then
            ' Returns the group number, not a list position. It is returned even when the
            ' characteristic is not found in that group.
            returnIndex = characteristic.SubGroup
            ' remove from corresponding array list group
            If characteristic.SubGroup >= 0 AndAlso characteristic.SubGroup < mGroupedChildren.Count Then
                Dim group As ArrayList = mGroupedChildren(characteristic.SubGroup)

                Dim groupIndex As Integer = group.LastIndexOf(child)
                If groupIndex <> -1 Then
                    group.RemoveAt(groupIndex)
                    child.Parent = Nothing

                    ' need to update the indeces of the characteristics within this group
                    For idx As Integer = groupIndex To group.Count - 1
                        Dim myCharacteristic As ExtDrariViaCharacteristic = group.Item(idx)
                        myCharacteristic.SubGroupIndex = myCharacteristic.SubGroupIndex - 1
                    Next
                End If

            End If
        Else
            returnIndex = MyBase.RemoveChild(child)
        End If
        Return returnIndex
    End Function

    Public Property Type As ExtAttributeType_e
        Get
            Return mType
        End Get
        Set(value As ExtAttributeType_e)
            mType = value
        End Set
    End Property

    Public Property BalloonGUID() As String
        Get
            Return mBalloonGUID
        End Get
        Set(ByVal value As String)
            mBalloonGUID = value
        End Set
    End Property

    Public Overrides Sub VirtualTreeGetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetCellValueInfo)
        MyBase.VirtualTreeGetCellValue(info)
        Select Case info.Column.Name
            Case TYPE_Field
                info.CellData = mType
        End Select
    End Sub

    Public Overrides Sub VirtualTreeSetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeSetCellValueInfo)
        MyBase.VirtualTreeSetCellValue(info)
        Select Case info.Column.Name
            Case TYPE_Field
                ' The cell text must convert to an integer; CInt throws on anything else.
                mType = CInt(info.NewCellData.ToString)
        End Select
    End Sub

    Public Function GetGroupedChildrenWithID(ByVal groupID As Integer) As ArrayList
        Dim groupedChildren As New ArrayList

        ' Reads the flattened Children, so members come back in index order. An unknown
        ' groupID gives an empty list.
        If Not Children Is Nothing AndAlso Children.Count > 0 Then
            For Each characteristic As ExtDrariViaCharacteristic In Children
                If characteristic.SubGroup = groupID Then
                    groupedChildren.Add(characteristic)
                End If
            Next
        End If
        Return groupedChildren
    End Function

    ''' <summary>
    ''' Returns the live group list. Edits made through it skip the SubGroup and SubGroupIndex
    ''' bookkeeping.
    ''' </summary>
    Public Function GetGroupedChildren() As List(Of ArrayList)
        Return mGroupedChildren
    End Function

    ''' <summary>
    ''' Collapses all characteristics into the first one, which then holds the count in
    ''' AttributeOccurrences. Needs at least one child, since Item(0) on an empty list throws.
    ''' </summary>
    Public Sub MergeChildren()
        Dim characteristics As ArrayList = Me.Children
        Dim numChildren As Integer = characteristics.Count
        If Not characteristics Is Nothing AndAlso numChildren > 1 Then
            ' get rid of the rest of the children
            For idx As Integer = numChildren - 1 To 1 Step -1
                Dim child As ExtCADObject = CType(characteristics.Item(idx), ExtCADObject)
                RemoveChild(child)
                ExtCADObject.UnLinkChildAndParent(child)
            Next
        End If
        ' set the occurrence number, number of occurrences and the numberloc to 0
        Dim characteristic As ExtDrariViaCharacteristic = CType(characteristics.Item(0), ExtDrariViaCharacteristic)
        ' Only the leading number element is kept, which drops any occurrence part.
        characteristic.AttributeNumber = ExtCommonModule.ParseNumberPartsFromString(characteristic.AttributeNumber)(0).ToString
        characteristic.AttributeOccurrences = numChildren
        characteristic.SubGroupIndex = 0
    End Sub

    ''' <summary>
    ''' Numbers each copy after the last member of the characteristic's group. The
    ''' characteristic's SubGroup must name a group of this annotation; otherwise the member
    ''' list is empty and Item(-1) throws.
    ''' </summary>
    Public Sub CopyChild(ByRef characteristic As ExtDrariViaCharacteristic, ByVal numberOfCopies As Integer)
        If numberOfCopies <= 0 Then Exit Sub
        Dim children As ArrayList = Me.Children
        If children Is Nothing OrElse children.Count <= 0 Then Exit Sub
        ' always copy the last 'occurrence' at each location
        ' need to find the last index of this characteristics
        ' occurrences and copy the last occurrence
        Dim occurrenceIndex As Integer = 1
        Dim currentCharacteristic As ExtDrariViaCharacteristic = characteristic
        Dim oldNumber() As Integer = ExtCommonModule.ParseNumberPartsFromString(currentCharacteristic.AttributeNumber)
        currentCharacteristic.AttributeOccurrences = 1
        Dim groupMembers As ArrayList = GetGroupedChildrenWithID(currentCharacteristic.SubGroup)
        ' occurrences are stored as added characteristics at the end of the array
        If groupMembers.Count = 1 Then
            currentCharacteristic.AttributeNumber = currentCharacteristic.AttributeNumber + ".1"
        End If
        ' find the last occurrence of this characteristic
        Dim lastCharacteristic As ExtDrariViaCharacteristic = groupMembers.Item(groupMembers.Count - 1)
        oldNumber = ExtCommonModule.ParseNumberPartsFromString(lastCharacteristic.AttributeNumber)
        ' The last element is the occurrence count so far, and the rest, kept by the ReDim
        ' below, is the prefix. If the last member parses to {4, 2}, two copies are numbered
        ' 4.3 and 4.4.
        occurrenceIndex = oldNumber(oldNumber.Length - 1)
        currentCharacteristic = lastCharacteristic

        ReDim Preserve oldNumber(oldNumber.Length - 2)
        Dim copiedCharacteristic As ExtDrariViaCharacteristic = currentCharacteristic

        For copyIndex As Integer = 1 To numberOfCopies
            ' Each copy is made from the previous copy, not from the original.
            copiedCharacteristic = ExtDrariViaCharacteristic.Copy(copiedCharacteristic, True, False)
            Dim newNumber As String = ""
            For charIndex As Integer = 0 To oldNumber.Length - 1 ' get everything except the last element
                If charIndex = oldNumber.Length - 1 Then
                    newNumber = newNumber + oldNumber(charIndex).ToString + "." + (occurrenceIndex + 1).ToString
                Else
                    newNumber = newNumber + oldNumber(charIndex).ToString + "."
                End If
            Next
            copiedCharacteristic.AttributeNumber = newNumber
            occurrenceIndex = occurrenceIndex + 1
            currentCharacteristic = copiedCharacteristic
        Next
    End Sub
End Class
