''' <summary>
''' Holds a CAD document node: a file path, a custom property collection and a list of referenced
''' documents, with sheets and annotations kept as children through the base class. The Children
''' override exists so the child list is serialized as ExtSheet and ExtCADAnnotation elements, since
''' the base property is hidden from XML. HasBalloonedCADAnnotations searches sheets, views and
''' annotations for any balloon link, and the two VirtualTree overrides add a PATH column to the
''' base GUID and NAME columns.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ExtCADDocument
    Inherits ExtCADObject

    Public Const PATH_Field As String = "PATH"


    Private mPath As String

    ''' <summary>
    ''' Neither constructor creates this collection, so CustomProperties returns Nothing until a
    ''' caller assigns one.
    ''' </summary>
    Private mCustomProperties As ExtPropertyCollection  ' store the custom properties so they can be written

    ''' <summary>
    ''' Also left Nothing by both constructors, so callers must create the list before adding
    ''' referenced documents.
    ''' </summary>
    Private mReferencedModels As List(Of ExtCADDocument)

    ''' <summary>
    ''' The base parameterless constructor runs implicitly, so the document starts detached, with an
    ''' empty name and with Nothing for both GUID and path.
    ''' </summary>
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' The base constructor calls parent.AddChild(Me) before mPath is assigned, so an AddChild
    ''' override on the parent still sees Path as Nothing.
    ''' </summary>
    Sub New(ByVal parent As ExtCADObject, ByVal name As String, ByVal guid As String, Optional path As String = "")
        MyBase.New(parent, name, guid)
        mPath = path
    End Sub

    Public Property Path() As String
        Get
            Return mPath
        End Get
        Set(ByVal value As String)
            mPath = value
        End Set
    End Property

    Public Property CustomProperties As ExtPropertyCollection
        Get
            Return mCustomProperties
        End Get
        Set(value As ExtPropertyCollection)
            mCustomProperties = value
        End Set
    End Property

    Public Property ReferencedModels As List(Of ExtCADDocument)
        Get
            Return mReferencedModels
        End Get
        Set(value As List(Of ExtCADDocument))
            mReferencedModels = value
        End Set
    End Property

    ''' <summary>
    ''' The base Children carries XmlIgnore, so redeclaring it with these two XmlElement mappings is
    ''' what makes the document's list serialize.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(GetType(ExtSheet)), System.Xml.Serialization.XmlElement(GetType(ExtCADAnnotation))> _
    Public Overrides Property Children() As System.Collections.ArrayList
        Get
            Return MyBase.Children
        End Get
        Set(ByVal value As System.Collections.ArrayList)
            MyBase.Children = value
        End Set
    End Property

    ''' <summary>
    ''' Stops at the first annotation with a non-empty BalloonGUID, looking in three places:
    ''' annotations placed directly in a sheet's Views, annotations under each ExtView, and
    ''' annotations that are direct children of the document.
    ''' </summary>
    Public Function HasBalloonedCADAnnotations() As Boolean
        Dim hasBalloons As Boolean = False

        Dim children As ArrayList = Me.Children
        If Not children Is Nothing AndAlso children.Count > 0 Then
            For Each child As ExtCADObject In children
                Dim sheet As ExtSheet = TryCast(child, ExtSheet)
                If Not sheet Is Nothing Then
                    Dim views As ArrayList = sheet.Views
                    If Not views Is Nothing AndAlso views.Count > 0 Then
                        For Each view As ExtCADObject In views
                            Dim annotation As ExtCADAnnotation = TryCast(view, ExtCADAnnotation)
                            If Not annotation Is Nothing Then
                                If String.IsNullOrEmpty(annotation.BalloonGUID) = False Then
                                    Return True
                                End If
                            Else
                                ' Any Views entry that is not an annotation is cast to ExtView, so
                                ' an entry of another type makes CType throw.
                                Dim viewChildren As ArrayList = CType(view, ExtView).CADAnnotations
                                If Not viewChildren Is Nothing AndAlso viewChildren.Count > 0 Then
                                    For Each cadAnnotationCalloutChild As ExtCADAnnotation In viewChildren
                                        If String.IsNullOrEmpty(cadAnnotationCalloutChild.BalloonGUID) = False Then
                                            Return True
                                        End If
                                    Next
                                End If
                            End If
                        Next
                    End If
                Else    ' not a ExtSheet
                    Dim cadAnnotation As ExtCADAnnotation = TryCast(child, ExtCADAnnotation)
                    If Not cadAnnotation Is Nothing AndAlso String.IsNullOrEmpty(cadAnnotation.BalloonGUID) = False Then
                        Return True
                    End If
                End If
            Next
        End If

        ' hasBalloons is never changed, so reaching this line means no balloon was found and the
        ' result is False.
        Return hasBalloons
    End Function

    Public Overrides Sub VirtualTreeGetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetCellValueInfo)
        MyBase.VirtualTreeGetCellValue(info)
        Select Case info.Column.Name
            Case PATH_Field
                info.CellData = mPath
        End Select
    End Sub

    Public Overrides Sub VirtualTreeSetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeSetCellValueInfo)
        MyBase.VirtualTreeSetCellValue(info)
        Select Case info.Column.Name
            Case PATH_Field
                ' NewCellData must not be Nothing, because ToString is called on it.
                mPath = info.NewCellData.ToString
        End Select
    End Sub


End Class
