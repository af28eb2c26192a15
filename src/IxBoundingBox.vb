''' <summary>
''' Holds a rectangle as four Single edge coordinates: Top, Bottom, Left, Right.
''' </summary>
Public Structure IxBoundingBox
    Dim Top As Single
    Dim Bottom As Single
    Dim Left As Single
    Dim Right As Single
End Structure
