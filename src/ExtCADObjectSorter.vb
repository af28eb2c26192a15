''' <summary>
''' Orders sibling CAD objects for ArrayList.Sort in a clockwise or counterclockwise direction
''' chosen by the mode given to the constructor. Compare selects the direction, and each direction
''' then dispatches on the pair's types. Sheets are ordered by SheetIndex, views and characteristics
''' by Theta with R breaking ties, and annotations by their first characteristic's ViewIndex and
''' then that characteristic's position. An annotation paired with a view puts the annotation first;
''' every other mixed pair and any pair containing Nothing compares as equal.
''' </summary>
Public Class ExtCADObjectSorter
    Implements IComparer


    ' we need to know the attr sort mode so we can switch the sort type
    Private mSortMode As ExtAttributeSort_e = ExtAttributeSort_e.None

    ' constructor
    Sub New(ByVal sortMode As ExtAttributeSort_e)
        MyBase.New()
        ' The mode is fixed for the sorter's lifetime, so a new sorter is needed to change
        ' direction.
        mSortMode = sortMode
    End Sub

    ' the classes CompareTo method will not work (its in the base class)
    ' because that is by reference comparision...
    ' to compare two objects we override this method in this class
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' Any mode other than Clockwise or Counterclockwise makes every pair compare equal.
        ' ArrayList.Sort is not stable, so that mode gives no guaranteed order.
        Dim retValue As Integer = 0
        Select Case mSortMode
            Case ExtAttributeSort_e.Clockwise
                ' The direction helpers return Object, so CInt unboxes the Integer they produce.
                retValue = CInt(CompareClockWise(x, y))
            Case ExtAttributeSort_e.Counterclockwise
                retValue = CInt(CompareCounterClockWise(x, y))
        End Select
        Return retValue
    End Function

    Private Function CompareClockWise(ByRef x As Object, ByRef y As Object) As Object
        Dim result As Integer = 0
        If Not x Is Nothing AndAlso Not y Is Nothing Then
            If TypeOf x Is ExtSheet AndAlso TypeOf y Is ExtSheet Then
                Dim sheet1 As ExtSheet = CType(x, ExtSheet)
                Dim sheet2 As ExtSheet = CType(y, ExtSheet)
                result = CompareSheets(sheet1, sheet2)
            ElseIf TypeOf x Is ExtView AndAlso TypeOf y Is ExtView Then  ' compare views
                Dim view1 As ExtView = CType(x, ExtView)
                Dim view2 As ExtView = CType(y, ExtView)
                result = CompareViewsClockwise(view1, view2)
            ElseIf TypeOf x Is ExtCADAnnotation AndAlso TypeOf y Is ExtCADAnnotation Then  'compare cad annotations
                Dim cadAnnotation1 As ExtCADAnnotation = CType(x, ExtCADAnnotation)
                Dim cadAnnotation2 As ExtCADAnnotation = CType(y, ExtCADAnnotation)
                result = CompareCADAnnotationsClockwise(cadAnnotation1, cadAnnotation2)
            ElseIf TypeOf x Is ExtDrariViaCharacteristic AndAlso TypeOf y Is ExtDrariViaCharacteristic Then ' compare ixp characteristics
                Dim characteristic1 As ExtDrariViaCharacteristic = CType(x, ExtDrariViaCharacteristic)
                Dim characteristic2 As ExtDrariViaCharacteristic = CType(y, ExtDrariViaCharacteristic)
                result = CInt(CompareCharacteristicsClockwise(characteristic1, characteristic2))
            ElseIf TypeOf x Is ExtCADAnnotation AndAlso TypeOf y Is ExtView Then
                ' In both directions an annotation sorts ahead of a sibling view.
                result = -1
            ElseIf TypeOf x Is ExtView AndAlso TypeOf y Is ExtCADAnnotation Then
                result = 1
            End If
        End If
        Return result
    End Function

    Private Function CompareCounterClockWise(ByRef x As Object, ByRef y As Object) As Object
        Dim result As Integer = 0
        If Not x Is Nothing AndAlso Not y Is Nothing Then
            If TypeOf x Is ExtSheet AndAlso TypeOf y Is ExtSheet Then
                Dim sheet1 As ExtSheet = CType(x, ExtSheet)
                Dim sheet2 As ExtSheet = CType(y, ExtSheet)
                result = CompareSheets(sheet1, sheet2)
            ElseIf TypeOf x Is ExtView AndAlso TypeOf y Is ExtView Then  ' compare views
                Dim view1 As ExtView = CType(x, ExtView)
                Dim view2 As ExtView = CType(y, ExtView)
                result = CompareViewsCounterClockwise(view1, view2)
            ElseIf TypeOf x Is ExtCADAnnotation AndAlso TypeOf y Is ExtCADAnnotation Then  'compare cad annotations
                Dim cadAnnotation1 As ExtCADAnnotation = CType(x, ExtCADAnnotation)
                Dim cadAnnotation2 As ExtCADAnnotation = CType(y, ExtCADAnnotation)
                result = CompareCADAnnotationsCounterClockwise(cadAnnotation1, cadAnnotation2)
            ElseIf TypeOf x Is ExtDrariViaCharacteristic AndAlso TypeOf y Is ExtDrariViaCharacteristic Then ' compare ixp characteristics
                Dim characteristic1 As ExtDrariViaCharacteristic = CType(x, ExtDrariViaCharacteristic)
                Dim characteristic2 As ExtDrariViaCharacteristic = CType(y, ExtDrariViaCharacteristic)
                result = CInt(CompareCharacteristicsCounterClockwise(characteristic1, characteristic2))
            ElseIf TypeOf x Is ExtCADAnnotation AndAlso TypeOf y Is ExtView Then
                result = -1
            ElseIf TypeOf x Is ExtView AndAlso TypeOf y Is ExtCADAnnotation Then
                result = 1
            End If
        End If
        Return result
    End Function

    Private Function CompareViewsCounterClockwise(ByRef x As ExtView, ByRef y As ExtView) As Integer
        Dim result As Integer = 0
        ' Ascending Theta: 10 comes before 20. When Theta is equal, the larger R comes first, so R
        ' 5 precedes R 3.
        If x.Theta < y.Theta Then
            result = -1
        ElseIf x.Theta > y.Theta Then
            result = 1
        Else ' CW is at the same location...determine which is first if there is an overlap
            If x.R > y.R Then
                result = -1
            ElseIf x.R < y.R Then
                result = 1
            End If
        End If
        Return result
    End Function

    Private Function CompareCADAnnotationsCounterClockwise(ByRef x As ExtCADAnnotation, ByRef y As ExtCADAnnotation) As Integer
        Dim result As Integer = 0

        ' must compare the first characteristic values in the respective views
        Dim characteristic1 As ExtDrariViaCharacteristic = CType(ExtCADObject.GetFirstChild(CType(x, ExtCADObject)), ExtDrariViaCharacteristic)
        Dim characteristic2 As ExtDrariViaCharacteristic = CType(ExtCADObject.GetFirstChild(CType(y, ExtCADObject)), ExtDrariViaCharacteristic)

        ' An annotation without children makes the pair compare equal. A first child that is not a
        ' characteristic makes the CType above throw.
        If characteristic1 Is Nothing OrElse characteristic2 Is Nothing Then
            result = 0
        ElseIf characteristic1.ViewIndex < characteristic2.ViewIndex Then
            result = 1

        ElseIf characteristic1.ViewIndex > characteristic2.ViewIndex Then
            result = -1
        Else
            result = CInt(CompareCharacteristicsCounterClockwise(characteristic1, characteristic2))
        End If

        Return result
    End Function

    Private Function CompareCharacteristicsCounterClockwise(ByRef x As ExtDrariViaCharacteristic, ByRef y As ExtDrariViaCharacteristic) As Object
        Dim result As Integer = 0
        ' Same ordering as counterclockwise views: ascending Theta, with the larger R first on a
        ' tie.
        If x.Theta < y.Theta Then
            result = -1
        ElseIf x.Theta > y.Theta Then
            result = 1
        Else ' CW is at the same location...determine which is first if there is an overlap
            If x.R > y.R Then
                result = -1
            ElseIf x.R < y.R Then
                result = 1
            End If
        End If
        Return result
    End Function

    Private Function CompareViewsClockwise(ByRef x As ExtView, ByRef y As ExtView) As Integer
        Dim result As Integer = 0
        ' Clockwise reverses Theta: 30 comes before 10. The tie on R still puts the larger R
        ' first, the same as counterclockwise.
        If x.Theta < y.Theta Then
            result = 1
        ElseIf x.Theta > y.Theta Then
            result = -1
        Else 'x.Theta = y.Theta then check R

            ' CW is at the same location...determine which is first if there is an overlap
            If x.R > y.R Then
                result = -1
            ElseIf x.R < y.R Then
                result = 1
            End If

        End If
        Return result
    End Function

    Private Function CompareCADAnnotationsClockwise(ByRef x As ExtCADAnnotation, ByRef y As ExtCADAnnotation) As Integer
        Dim result As Integer = 0

        ' must compare the first characteristic values in the respective views
        Dim characteristic1 As ExtDrariViaCharacteristic = CType(ExtCADObject.GetFirstChild(CType(x, ExtCADObject)), ExtDrariViaCharacteristic)
        Dim characteristic2 As ExtDrariViaCharacteristic = CType(ExtCADObject.GetFirstChild(CType(y, ExtCADObject)), ExtDrariViaCharacteristic)

        If characteristic1 Is Nothing OrElse characteristic2 Is Nothing Then
            result = 0
        ElseIf characteristic1.ViewIndex < characteristic2.ViewIndex Then
            ' Clockwise puts the lower ViewIndex first, the opposite of the counterclockwise
            ' annotation order.
            result = -1
        ElseIf characteristic1.ViewIndex > characteristic2.ViewIndex Then
            result = 1
        Else
            result = CInt(CompareCharacteristicsClockwise(characteristic1, characteristic2))
        End If

        Return result
    End Function

    Private Function CompareCharacteristicsClockwise(ByRef x As ExtDrariViaCharacteristic, ByRef y As ExtDrariViaCharacteristic) As Object
        Dim result As Integer = 0
        ' Descending Theta, as for clockwise views; on a tie the larger R comes first.
        If x.Theta < y.Theta Then
            result = 1
        ElseIf x.Theta > y.Theta Then
            result = -1
        Else 'x.Theta = y.Theta then check R
            ' CW is at the same location...determine which is first if there is an overlap
            If x.R > y.R Then
                result = -1
            ElseIf x.R < y.R Then
                result = 1
            End If
        End If
        Return result
    End Function

    Private Function CompareSheets(ByRef x As ExtSheet, ByRef y As ExtSheet) As Integer
        Dim result As Integer = 0
        ' Ascending SheetIndex in both directions, so the mode never changes the order of sheets.
        If x.SheetIndex > y.SheetIndex Then
            result = 1
        ElseIf x.SheetIndex < y.SheetIndex Then
            result = -1
        End If
        Return result
    End Function
End Class
