' Shared enumerations and one interface describing extracted drawing attributes: their
' classification, owning document type, sort order, subtype, annotation type, tracking state and
' property source. Every declaration carries ComVisible(False), so none is exposed to COM clients.
Imports System.Runtime.InteropServices

<ComVisible(False)> _
Public Enum ExtAttributeClassification_e
    Critical = 0
    Major = 1
    Minor = 2
    Incidental = 3
End Enum

<ComVisible(False)> _
Public Enum ExtAttributeOwnerType_e
    DrawingView = 0
    DrawingSheet = 1
    ''' <summary>
    ''' Values are assigned explicitly and skip 2, so converting 2 to this type yields a value with
    ''' no name.
    ''' </summary>
    DrawingTemplate = 3
    Part = 4
    Assembly = 5
    DrawingFormat = 6
End Enum

<ComVisible(False)> _
Public Enum ExtAttributeSort_e
    None = 0
    Clockwise = 1
    Counterclockwise = 2
    ''' <summary>
    ''' Value 3 is skipped, so UserDefined is 4 rather than the next integer.
    ''' </summary>
    UserDefined = 4
End Enum

<ComVisible(False)> _
Public Enum ExtAttributeSubType_e
    Diameter = 0
    Radial = 1
    Angular = 2
    Length = 3
    Angularity = 4
    Concentricity = 5
    Cylindricity = 6
    Flatness = 7
    Parallelism = 8
    Perpendicularity = 9
    Position = 10
    Profile = 11
    ProfileOfALine = 12
    Circularity = 13
    Runout = 14
    Straightness = 15
    Symmetry = 16
    TotalRunout = 17
    NA = 18
    ArcLength = 19
    Chamfer = 20
    Scalar = 21
    Depth = 22
    CounterboreDiameter = 23
    CounterboreDepth = 24
    CountersinkDiameter = 25
    CountersinkDepth = 26
    Square = 27
    Thread = 28
    ThreadSize = 29
    ThreadDepth = 30
    CountersinkAngle = 31
    BendAngle = 32
    BendRadius = 33
    BendDirection = 34
    BendSequence = 35
    BendQuantity = 36
End Enum

<ComVisible(False)> _
Public Enum ExtAttributeType_e
    ''' <summary>
    ''' Unassigned sits at -1, so the zero default of a field of this type means Dimension, not
    ''' Unassigned.
    ''' </summary>
    Unassigned = -1
    Dimension = 0
    GTOL = 1
    Note = 2
    HoleCallout = 3
    HoleTable = 4
    WeldSymbol = 5
    SurfaceFinishSymbol = 6
    MNote = 7
    MLeader = 8
    Leader = 9
    Symbol = 10
    ProxyEntity = 11
    GTOL_MACAD = 12
    Feature = 13
End Enum

<ComVisible(False)> _
Public Enum ExtCADObjectState
    Unknown = 0
    Selected = 1
    PartiallySelected = 2
    NotSelected = 3
    Missing = 4
    Updated = 5
    NewlyDetected = 6
End Enum

<ComVisible(False)> _
Public Interface iExtAttribute
    Property Name() As String
    Sub resuscitate()
End Interface

<ComVisible(False)> _
Public Enum propertySource_e
    DrawingSummary = 0
    DrawingCustom = 1
    ReferencedModelCustom = 2
    ReferencedModelConfigSpecific = 3
    ProjectProperty = 4
End Enum

<ComVisible(False)> _
Public Enum tolValType_e
    nominal = 0
    plusTol = 1
    minTol = 2
End Enum
