' Builds a doubly linked tree of CAD objects that a DevExpress virtual TreeList reads directly.
' Each node holds a name, a GUID, a state, a parent reference and an ArrayList of children, and it
' answers the tree's child and cell requests from these. AddChild, InsertChild and RemoveChild
' keep the child list and each child's Parent in step. Subclasses override them, and Children, to
' change how children are stored. Shared helpers relink and unlink nodes, fetch a first child and
' sort whole hierarchies recursively, and Equals falls back to comparing GUIDs.
Imports DevExpress.XtraTreeList

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ExtCADObject
    Implements TreeList.IVirtualTreeListData


    Public Const GUID_Field As String = "GUID"
    Public Const Name_Field As String = "NAME"
    Public Const State_Field As String = "STATE"

    Protected mGUID As String
    Protected mName As String
    Protected mState As ExtCADObjectState

    ' the Parent property carries XmlIgnore so that serializing the
    ' doubly-linked hierarchy does not recurse endlessly
    Protected parentCore As ExtCADObject

    ''' <summary>
    ''' Every node starts with an empty list, so Children is non-Nothing unless a caller assigns
    ''' Nothing.
    ''' </summary>
    Protected childrenCore As New ArrayList

    ''' <summary>
    ''' Leaves the node detached with no GUID, so it must be attached later through AddChild or
    ''' LinkChildAndParent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        mGUID = Nothing
        mName = ""
        mState = ExtCADObjectState.Selected
    End Sub

    ''' <summary>
    ''' The parent's AddChild is overridable and runs here on Me before any derived constructor body
    ''' of Me has set its own fields.
    ''' </summary>
    Public Sub New(ByVal parent As ExtCADObject, ByVal name As String, ByVal guid As String)
        MyBase.New()


        parentCore = parent
        mName = name
        mGUID = guid
        mState = ExtCADObjectState.Selected

        If Not Me.Parent Is Nothing Then
            Me.Parent.AddChild(Me)
        End If
    End Sub

    Public Sub VirtualTreeGetChildNodes(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetChildNodesInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetChildNodes
        ' Uses the Children property rather than the field, so a subclass override decides which
        ' nodes the tree shows.
        info.Children = Me.Children
    End Sub

    ''' <summary>
    ''' Answers only the GUID and NAME columns and leaves CellData untouched for other columns;
    ''' subclasses call this first and then handle their own columns.
    ''' </summary>
    Public Overridable Sub VirtualTreeGetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetCellValue
        Select Case info.Column.Name
            Case GUID_Field
                info.CellData = mGUID
            Case Name_Field
                info.CellData = mName
        End Select
    End Sub

    Public Overridable Sub VirtualTreeSetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeSetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeSetCellValue
        Select Case info.Column.Name
            Case GUID_Field
                mGUID = info.NewCellData.ToString
            Case Name_Field
                mName = info.NewCellData.ToString
        End Select
    End Sub

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Parent() As ExtCADObject
        Get
            Return parentCore
        End Get
        Set(ByVal value As ExtCADObject)
            parentCore = value
        End Set
    End Property


    <System.Xml.Serialization.XmlIgnore()> _
    Public Overridable Property Children() As ArrayList
        Get
            Return childrenCore
        End Get
        Set(ByVal value As ArrayList)
            childrenCore = value
        End Set
    End Property

    Public Overridable Property GUID() As String
        Get
            Return mGUID
        End Get
        Set(ByVal value As String)
            mGUID = value
        End Set
    End Property

    Public Overridable Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Public Overridable Property State() As ExtCADObjectState
        Get
            Return mState
        End Get
        Set(ByVal value As ExtCADObjectState)
            mState = value
        End Set
    End Property

    ''' <summary>
    ''' Appends without checking for duplicates or an existing parent, so a child already under
    ''' another node stays in that node's list while its Parent now points here.
    ''' </summary>
    Public Overridable Sub AddChild(ByRef child As ExtCADObject)
        childrenCore.Add(child)
        child.Parent = Me
    End Sub

    Public Overridable Sub InsertChild(ByRef child As ExtCADObject, ByVal index As Integer)
        ' A Nothing child or a negative index is ignored. An index at or past the end appends, so
        ' inserting at 5 into a list of 3 puts the child at position 3.
        If Not child Is Nothing AndAlso index >= 0 Then
            '11/9/2011 - fixed issue with ballon alignment
            If index < childrenCore.Count Then
                childrenCore.Insert(index, child)
            Else
                childrenCore.Add(child)
            End If
            child.Parent = Me
        End If
    End Sub

    ''' <summary>
    ''' Returns the child's former position, or -1 when it was not in the list; Parent is cleared in
    ''' both cases.
    ''' </summary>
    Public Overridable Function RemoveChild(ByRef child As ExtCADObject) As Integer
        Dim index As Integer = childrenCore.IndexOf(child)
        If index <> -1 Then
            childrenCore.Remove(child)
        End If
        child.Parent = Nothing
        Return index
    End Function

    ' utility functions
    ' shows how to add a whole hierarchy of CADObjects

    Public Shared Sub LinkChildrenToParent(ByRef parent As ExtCADObject, ByRef children As ArrayList)
        ' Sets Parent on every descendant, depth first, without touching any Children list. This
        ' suits trees whose lists were filled without AddChild, such as deserialized ones, because
        ' Parent is not serialized.
        If Not children Is Nothing AndAlso children.Count > 0 Then
            For Each child As ExtCADObject In children
                child.Parent = parent
                LinkChildrenToParent(child, child.Children)
            Next child
        End If
    End Sub

    ' shows how to connect a two cadobjects in parent/child hierarchy
    Public Shared Sub LinkChildAndParent(ByRef parent As ExtCADObject, ByRef child As ExtCADObject)
        If parent IsNot Nothing AndAlso child IsNot Nothing Then
            child.Parent = parent
            ' A Nothing list is replaced before AddChild, so adding into it does not fail.
            If parent.Children Is Nothing Then
                parent.Children = New ArrayList()
            End If
            parent.AddChild(child)
        End If
    End Sub

    ' this methods removes a childs connections to any parent
    Public Shared Sub UnLinkChildAndParent(ByRef child As ExtCADObject)
        ' RemoveChild is skipped when the parent has no list, but Parent is still cleared.
        If Not child Is Nothing AndAlso child.Parent IsNot Nothing Then
            If child.Parent.Children IsNot Nothing Then
                child.Parent.RemoveChild(child)
            End If
            child.Parent = Nothing
        End If
    End Sub

    ' gets the first child of the cadobject
    Public Shared Function GetFirstChild(ByRef cadObject As ExtCADObject) As ExtCADObject
        ' Returns Nothing for a Nothing object or an empty list; the cast throws if the first
        ' element is not an ExtCADObject.
        Dim firstChild As ExtCADObject = Nothing
        If cadObject IsNot Nothing Then
            Dim children As ArrayList = cadObject.Children
            If children IsNot Nothing AndAlso children.Count > 0 Then
                firstChild = CType(children(0), ExtCADObject)
            End If
        End If
        Return firstChild
    End Function

    '*************************************************************************************
    ' shows how sort hierarchy
    Public Shared Sub SortChildren(ByRef parent As ExtCADObject, ByRef sorter As ExtCADObjectSorter)
        If parent IsNot Nothing AndAlso sorter IsNot Nothing Then
            ' only sort those cadobjects with children
            Dim children As ArrayList = parent.Children
            If children IsNot Nothing AndAlso children.Count > 0 Then
                ' Each level is sorted in place before recursing into its children, so the whole
                ' hierarchy ends up ordered by the same sorter.
                children.Sort(sorter)
                ' need to sort the children
                ' recursive logic
                For Each child As ExtCADObject In children
                    SortChildren(child, sorter)
                Next child
            End If 'can only sort if you have valid children
        End If
    End Sub


    ''' <summary>
    ''' Same reference means equal. Otherwise two objects match only when both GUIDs are non-empty
    ''' and equal, so a Nothing GUID on either side gives False. An ExtDrariViaCharacteristic
    ''' argument is equal only when it is the same reference.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim isEqual As Boolean = MyBase.Equals(obj)
        If Not isEqual Then
            Dim testObject As ExtCADObject = TryCast(obj, ExtCADObject)
            If TypeOf testObject Is ExtDrariViaCharacteristic Then ' uses a different test
                Return False
            Else
                If Not testObject Is Nothing AndAlso Not String.IsNullOrEmpty(testObject.GUID) AndAlso Not String.IsNullOrEmpty(GUID) Then
                    isEqual = testObject.GUID.Equals(GUID)
                End If
            End If
        End If
        Return isEqual
    End Function

End Class
