' Holds one drawing characteristic: its balloon number text, tolerance and limit strings, sampling
' figures, placement, view and sheet data, and selection state. Subclasses for dimensions, notes,
' hole callouts and geometric tolerances set the attribute type when they are built. Each
' characteristic hangs under a parent ExtCADObject, and changing its State keeps mSelected in step
' and can push a selection change up to that parent. Copy clones a characteristic and either
' registers the clone with the same annotation or detaches it. Preserve carries data from an old
' characteristic onto the one that replaces it. The tree-list callbacks show AttributeNumber and
' ValueString as editable cells.
<System.Runtime.InteropServices.ComVisible(False)>
Partial Public Class ExtDrariViaCharacteristic
    Inherits ExtCADObject
    Implements iExtAttribute

    ''' <summary>
    ''' Field names kept as constants; CharNo_Field and ValueString_Field are the column names that
    ''' the tree cell handlers at the bottom of the class match against.
    ''' </summary>
    Public Const ValueString_Field As String = "ValueString"
    Public Const CharNo_Field As String = "#"
    Public Const Key_Field As String = "Key"
    Public Const Classification_Field As String = "Classification"
    Public Const Selected_Field As String = "Selected"
    Public Const Method_Field As String = "InspectionMethod"
    Public Const AQL_Field As String = "AQL"
    Public Const Reference_Field As String = "Reference"
    Public Const Quantity_Field As String = "Quantity"

    ''' <summary>
    ''' Writes prefix, number and suffix onto the characteristic, so AttributeNumberWithText then
    ''' returns them joined; prefix "B", number "12" and the default suffix give "B12". A Nothing
    ''' characteristic is ignored, but number must not be Nothing because ToString is called on it.
    ''' The ByRef parameter is never reassigned, so the caller's reference is left as it was.
    ''' </summary>
    Public Shared Sub GenerateBalloonNumber(ByRef characteristic As DrariVia.ExtDrariViaCharacteristic, ByVal number As String, ByVal prefix As String, Optional ByVal suffix As String = "")
        If Not characteristic Is Nothing Then
            characteristic.AttributeNumber = number.ToString()
            characteristic.AttributePrefix = prefix
            characteristic.AttributeSuffix = suffix
        End If
    End Sub

    ''' <summary>
    ''' Private, so code outside the class must supply a parent, name and guid; the subclasses chain
    ''' to the public constructor instead.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' parentCore is the base-class storage behind Parent. The state is written straight to mState
    ''' rather than through State, so building a characteristic does not change the parent's state
    ''' and leaves mSelected at its default of True.
    ''' </summary>
    Public Sub New(ByVal parent As ExtCADObject, ByVal characteristicName As String, ByVal guid As String)
        parentCore = parent
        mName = characteristicName
        mGuid = guid
        mState = ExtCADObjectState.Selected
    End Sub

    ''' <summary>
    ''' Backs LotSize, which is declared further down; Preserve copies it only when
    ''' clearOldCharacteristicInfo is False.
    ''' </summary>
    Private mLotSize As Integer
    Public Property Accept() As Short
        Get
            Return mAccept
        End Get
        Set(ByVal value As Short)
            mAccept = value
        End Set
    End Property

    Private mAql As String = ""
    Public Property AQL() As String
        Get
            Return mAql
        End Get
        Set(ByVal value As String)
            mAql = value
        End Set
    End Property

    ''' <summary>
    ''' Backing fields for Accept above and SampleSize further down, declared apart from their
    ''' properties; with Reject, AQL, LotSize and Classification they form the group that Preserve
    ''' skips when old information is cleared.
    ''' </summary>
    Private mAccept As Short
    Private mSampleSize As Short
    ''' <summary>
    ''' Middle part of AttributeNumberWithText, and the value that the "#" tree column shows and
    ''' edits; Preserve always copies it over.
    ''' </summary>
    Private mAttributeNumber As String = ""
    Public Property AttributeNumber() As String
        Get
            Return mAttributeNumber
        End Get
        Set(ByVal value As String)
            mAttributeNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to InsertChild as the insertion position when Copy is called with insert set to True;
    ''' Preserve always copies it.
    ''' </summary>
    Private mSubGroup As Integer = 0
    Public Property SubGroup() As Integer
        Get
            Return mSubGroup
        End Get
        Set(ByVal value As Integer)
            mSubGroup = value
        End Set
    End Property

    Private mSubLevel As Integer = 0
    Public Property SubLevel() As Integer
        Get
            Return mSubLevel
        End Get
        Set(ByVal value As Integer)
            mSubLevel = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 1 rather than 0; this class reads and writes it only through the property.
    ''' </summary>
    Private mAttributeOccurrences As Integer = 1
    Public Property AttributeOccurrences() As Integer
        Get
            Return mAttributeOccurrences
        End Get
        Set(ByVal value As Integer)
            mAttributeOccurrences = value
        End Set
    End Property

    Private mAttributePrefix As String = ""
    Public Property AttributePrefix() As String
        Get
            Return mAttributePrefix
        End Get
        Set(ByVal value As String)
            mAttributePrefix = value
        End Set
    End Property

    ''' <summary>
    ''' Joins prefix, number and suffix with no separator: prefix "D-", number "7" and an empty
    ''' suffix give "D-7". VB's &amp; operator treats a Nothing operand as an empty string, so unset
    ''' parts do not throw.
    ''' </summary>
    Public ReadOnly Property AttributeNumberWithText() As String
        Get
            Return mAttributePrefix & mAttributeNumber & mAttributeSuffix
        End Get
    End Property

    Private mAttributeSuffix As String = ""
    Public Property AttributeSuffix() As String
        Get
            Return mAttributeSuffix
        End Get
        Set(ByVal value As String)
            mAttributeSuffix = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Dimension; each subclass constructor assigns its own type after the base
    ''' constructor has run, so the subclass value is the one that stays.
    ''' </summary>
    Private mType As ExtAttributeType_e = ExtAttributeType_e.Dimension
    Public Property AttributeType() As ExtAttributeType_e
        Get
            Return mType
        End Get
        Set(ByVal value As ExtAttributeType_e)
            mType = value
        End Set
    End Property

    Private mCalloutAfter As String = ""
    Public Property CalloutAfter() As String
        Get
            Return mCalloutAfter
        End Get
        Set(ByVal value As String)
            mCalloutAfter = value
        End Set
    End Property

    Private mCalloutBefore As String = ""
    Public Property CalloutBefore() As String
        Get
            Return mCalloutBefore
        End Get
        Set(ByVal value As String)
            mCalloutBefore = value
        End Set
    End Property

    ''' <summary>
    ''' New characteristics start as Critical; Preserve keeps the old classification only when
    ''' clearOldCharacteristicInfo is False.
    ''' </summary>
    Private mClassification As ExtAttributeClassification_e = ExtAttributeClassification_e.Critical
    Public Property Classification() As ExtAttributeClassification_e
        Get
            Return mClassification
        End Get
        Set(ByVal value As ExtAttributeClassification_e)
            mClassification = value
        End Set
    End Property

    Private mComment As String = ""
    Public Property Comment() As String
        Get
            Return mComment
        End Get
        Set(ByVal value As String)
            mComment = value
        End Set
    End Property

    ''' <summary>
    ''' Limits and tolerances are held as text. Preserve copies these four strings only onto
    ''' characteristics that are not ExtDimension. ExtDimension also holds numeric forms of the same
    ''' data in its own properties.
    ''' </summary>
    Private mDimLowerLimitStr As String = ""
    Public Property DimLowerLimitStr() As String
        Get
            Return mDimLowerLimitStr
        End Get
        Set(ByVal value As String)
            mDimLowerLimitStr = value
        End Set
    End Property

    Private mDimUpperLimitStr As String = ""
    Public Property DimUpperLimitStr() As String
        Get
            Return mDimUpperLimitStr
        End Get
        Set(ByVal value As String)
            mDimUpperLimitStr = value
        End Set
    End Property

    ''' <summary>
    ''' Has no initializer, so unlike the other string fields it reads as Nothing, not as an empty
    ''' string, until it is assigned.
    ''' </summary>
    Private mGridLocation As String
    Public Property GridLocation() As String
        Get
            Return mGridLocation
        End Get
        Set(ByVal value As String)
            mGridLocation = value
        End Set
    End Property

    Private mGuid As String = ""
    ''' <summary>
    ''' Overrides the base GUID and is seeded from the constructor's guid argument; a clone made by
    ''' Copy carries the same GUID as the original.
    ''' </summary>
    Public Overrides Property GUID() As String
        Get
            Return mGuid
        End Get
        Set(ByVal value As String)
            mGuid = value
        End Set
    End Property

    ''' <summary>
    ''' Preserve copies SubGroupIndex separately from SubGroup.
    ''' </summary>
    Private mSubGroupIndex As Integer = 0
    Public Property SubGroupIndex() As Integer
        Get
            Return mSubGroupIndex
        End Get
        Set(ByVal value As Integer)
            mSubGroupIndex = value
        End Set
    End Property

    Private mIexPrefix As String = ""
    Public Property IexPrefix() As String
        Get
            Return mIexPrefix
        End Get
        Set(ByVal value As String)
            mIexPrefix = value
        End Set
    End Property

    Private mInspectionMethod As String = ""
    Public Property InspectionMethod() As String
        Get
            Return mInspectionMethod
        End Get
        Set(ByVal value As String)
            mInspectionMethod = value
        End Set
    End Property

    Private mProcess As String = ""
    Public Property Process() As String
        Get
            Return mProcess
        End Get
        Set(ByVal value As String)
            mProcess = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True; the ExtGTOL constructors set it to True again.
    ''' </summary>
    Private mIsToleranced As Boolean = True
    Public Property IsToleranced() As Boolean
        Get
            Return mIsToleranced
        End Get
        Set(ByVal value As Boolean)
            mIsToleranced = value
        End Set
    End Property

    Private mKey As Boolean = False
    Public Property Key() As Boolean
        Get
            Return mKey
        End Get
        Set(ByVal value As Boolean)
            mKey = value
        End Set
    End Property

    Public Property LotSize() As Integer
        Get
            Return mLotSize
        End Get
        Set(ByVal value As Integer)
            mLotSize = value
        End Set
    End Property

    Private mMinusTolValueStr As String = ""
    Public Property MinusTolValueStr() As String
        Get
            Return mMinusTolValueStr
        End Get
        Set(ByVal value As String)
            ' Each assignment passes through AddMinusSign before it is stored, so the stored text
            ' can differ from what was assigned. Copying this property from one characteristic to
            ' another runs the helper again on text that has already been through it.
            mMinusTolValueStr = AddMinusSign(value)
        End Set
    End Property

    Private mName As String = ""
    ''' <summary>
    ''' Overrides the base Name and also implements iExtAttribute.Name; the constructor seeds mName
    ''' directly, and the subclass constructors then assign the same name through this property.
    ''' </summary>
    Public Overrides Property Name() As String Implements iExtAttribute.Name
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Private mOLDID As Boolean
    Public Property OldID() As Boolean
        Get
            Return mOLDID
        End Get
        Set(ByVal value As Boolean)
            mOLDID = value
        End Set
    End Property

    Private mOperationName As String = ""
    Public Property OperationName() As String
        Get
            Return mOperationName
        End Get
        Set(ByVal value As String)
            mOperationName = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to DrawingSheet; no constructor in this class changes it.
    ''' </summary>
    Private mOwnerType As ExtAttributeOwnerType_e = ExtAttributeOwnerType_e.DrawingSheet
    Public Property OwnerType() As ExtAttributeOwnerType_e
        Get
            Return mOwnerType
        End Get
        Set(ByVal value As ExtAttributeOwnerType_e)
            mOwnerType = value
        End Set
    End Property

    Private mPlusTolValueStr As String = ""
    Public Property PlusTolValueStr() As String
        Get
            Return mPlusTolValueStr
        End Get
        Set(ByVal value As String)
            ' Like MinusTolValueStr, each assignment is stored as the result of AddPlusSign,
            ' including when Preserve copies it.
            mPlusTolValueStr = AddPlusSign(value)
        End Set
    End Property

    Private mR As Double
    Public Property R() As Double
        Get
            Return mR
        End Get
        Set(ByVal value As Double)
            mR = value
        End Set
    End Property

    Private mReference As Boolean = False
    Public Property Reference() As Boolean
        Get
            Return mReference
        End Get
        Set(ByVal value As Boolean)
            mReference = value
        End Set
    End Property

    Private mReject As Short
    Public Property Reject() As Short
        Get
            Return mReject
        End Get
        Set(ByVal value As Short)
            mReject = value
        End Set
    End Property

    Public Property SampleSize() As Short
        Get
            Return mSampleSize
        End Get
        Set(ByVal value As Short)
            mSampleSize = value
        End Set
    End Property

    ''' <summary>
    ''' Kept in step with State: the State setter forces this True for Selected and False for
    ''' NotSelected or NewlyDetected. Assigning Selected directly leaves State unchanged.
    ''' </summary>
    Private mSelected As Boolean = True
    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
        End Set
    End Property

    Private mSheet As String = ""
    Public Property Sheet() As String
        Get
            Return mSheet
        End Get
        Set(ByVal value As String)
            mSheet = value
        End Set
    End Property

    Private mSheetIndex As Integer = 0
    Public Property SheetIndex() As Integer
        Get
            Return mSheetIndex
        End Get
        Set(ByVal value As Integer)
            mSheetIndex = value
        End Set
    End Property

    Private mSubType As ExtAttributeSubType_e = ExtAttributeSubType_e.NA
    Public Property SubType() As ExtAttributeSubType_e
        Get
            Return mSubType
        End Get
        Set(ByVal value As ExtAttributeSubType_e)
            mSubType = value
        End Set
    End Property

    Private mTextAngle As Double
    Public Property TextAngle() As Double
        Get
            Return mTextAngle
        End Get
        Set(ByVal value As Double)
            mTextAngle = value
        End Set
    End Property

    Private mTheta As Double
    Public Property Theta() As Double
        Get
            Return mTheta
        End Get
        Set(ByVal value As Double)
            mTheta = value
        End Set
    End Property

    Private mUnitsStr As String = ""
    Public Property UnitsStr() As String
        Get
            Return mUnitsStr
        End Get
        Set(ByVal value As String)
            mUnitsStr = value
        End Set
    End Property

    Private mValueClean As String = ""
    Public Property ValueClean() As String
        Get
            Return mValueClean
        End Get
        Set(ByVal value As String)
            mValueClean = value
        End Set
    End Property

    Private mValueStr As String = ""
    ''' <summary>
    ''' The text that IsUpdated compares and that the ValueString tree column shows and edits;
    ''' Preserve never copies it, so a replacement keeps its own newly read value.
    ''' </summary>
    Public Property ValueString() As String
        Get
            Return mValueStr
        End Get
        Set(ByVal value As String)
            mValueStr = value
        End Set
    End Property

    Private mView As String = ""
    Public Property View() As String
        Get
            Return mView
        End Get
        Set(ByVal value As String)
            mView = value
        End Set
    End Property

    Private mViewIndex As Integer = 0
    Public Property ViewIndex() As Integer
        Get
            Return mViewIndex
        End Get
        Set(ByVal value As Integer)
            mViewIndex = value
        End Set
    End Property

    Private mXLocation As Double
    Public Property XLocation() As Double
        Get
            Return mXLocation
        End Get
        Set(ByVal value As Double)
            mXLocation = value
        End Set
    End Property

    Private mYLocation As Double
    Public Property YLocation() As Double
        Get
            Return mYLocation
        End Get
        Set(ByVal value As Double)
            mYLocation = value
        End Set
    End Property

    Private mZLocation As Double
    Public Property ZLocation() As Double
        Get
            Return mZLocation
        End Get
        Set(ByVal value As Double)
            mZLocation = value
        End Set
    End Property

    Private mYRange As Double
    Public Property YRange() As Double
        Get
            Return mYRange
        End Get
        Set(ByVal value As Double)
            mYRange = value
        End Set
    End Property

    ''' <summary>
    ''' Setting State also updates mSelected and may update the parent. Selected marks both this
    ''' object and the parent as Selected. NotSelected clears mSelected and marks the parent
    ''' NotSelected only when every child of the parent, this one included, is now NotSelected.
    ''' NewlyDetected clears mSelected and leaves the parent alone. Any other value is stored, and
    ''' mSelected and the parent are left unchanged.
    ''' </summary>
    Public Overrides Property State() As ExtCADObjectState
        Set(ByVal value As ExtCADObjectState)
            mState = value
            If mState = ExtCADObjectState.Selected Then
                mSelected = True
                ' The parent becomes Selected whatever its other children's states are, because
                ' one selected child is enough.
                If Not Parent Is Nothing Then Parent.State = ExtCADObjectState.Selected
            ElseIf mState = ExtCADObjectState.NotSelected Then
                mSelected = False
                If Not Parent Is Nothing Then
                    ' For example, with siblings in the states NotSelected and NewlyDetected the
                    ' check fails and the parent keeps its current state; the parent follows only
                    ' when all of its children are NotSelected.
                    If ChildrenAllUnSelected(Parent.Children) Then Parent.State = ExtCADObjectState.NotSelected
                End If
            ElseIf mState = ExtCADObjectState.NewlyDetected Then
                mSelected = False
            End If
        End Set
        Get
            Return mState
        End Get
    End Property

    ''' <summary>
    ''' Returns True for a Nothing or empty list, and returns False as soon as any child is in a
    ''' state other than NotSelected, so NewlyDetected counts as still in play. Each element is read
    ''' as ExtCADObject, so the list must hold only such objects.
    ''' </summary>
    Private Function ChildrenAllUnSelected(ByRef children As ArrayList) As Boolean
        Dim ret As Boolean = True
        If Not children Is Nothing Then
            If children.Count > 0 Then
                Dim child As ExtCADObject
                For Each child In children
                    If child.State <> ExtCADObjectState.NotSelected Then
                        ret = False
                        Exit For
                    End If
                Next
            End If
        End If
        Return ret
    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy: value fields are duplicated, and reference fields,
    ''' Parent among them, are shared with the original. With linkToParent, the clone is registered
    ''' with the parent annotation. It is inserted at the original's SubGroup when insert is True
    ''' and appended otherwise. A parent that is not an ExtCADAnnotation leaves the clone pointing
    ''' at it without being registered. objectToCopy must not be Nothing.
    ''' </summary>
    Public Shared Function Copy(ByRef objectToCopy As ExtDrariViaCharacteristic, ByVal linkToParent As Boolean, Optional ByVal insert As Boolean = False) As ExtDrariViaCharacteristic
        Dim copiedObject As ExtDrariViaCharacteristic
        copiedObject = objectToCopy.MemberwiseClone()
        If linkToParent Then
            Dim parentAnno As ExtCADAnnotation
            parentAnno = TryCast(copiedObject.Parent, ExtCADAnnotation)
            If Not parentAnno Is Nothing Then
                If insert Then
                    parentAnno.InsertChild(copiedObject, objectToCopy.SubGroup)
                Else
                    parentAnno.AddChild(copiedObject)
                End If
            End If
        Else
            ' Only the clone is detached; the original keeps its parent.
            copiedObject.Parent = Nothing
        End If

        Return copiedObject
    End Function

    ''' <summary>
    ''' Copies data from an existing characteristic onto the one that replaces it, and does nothing
    ''' if either argument is Nothing. The sampling group (LotSize, Accept, AQL, Reject, SampleSize,
    ''' Classification) is copied only when clearOldCharacteristicInfo is False. Numbering, comment,
    ''' method, key, process, selection, state and grouping are always copied. ValueString is not
    ''' copied.
    ''' </summary>
    Public Shared Sub Preserve(ByRef originalCharacteristic As ExtDrariViaCharacteristic, ByRef updatedCharacteristic As ExtDrariViaCharacteristic, ByVal clearOldCharacteristicInfo As Boolean)
        If Not originalCharacteristic Is Nothing AndAlso Not updatedCharacteristic Is Nothing Then
            If clearOldCharacteristicInfo = False Then
                updatedCharacteristic.LotSize = originalCharacteristic.LotSize
                updatedCharacteristic.Accept = originalCharacteristic.Accept
                updatedCharacteristic.AQL = originalCharacteristic.AQL
                updatedCharacteristic.Reject = originalCharacteristic.Reject
                updatedCharacteristic.SampleSize = originalCharacteristic.SampleSize
                updatedCharacteristic.Classification = originalCharacteristic.Classification
            End If

            updatedCharacteristic.AttributeNumber = originalCharacteristic.AttributeNumber
            updatedCharacteristic.Comment = originalCharacteristic.Comment
            updatedCharacteristic.InspectionMethod = originalCharacteristic.InspectionMethod
            updatedCharacteristic.Key = originalCharacteristic.Key
            updatedCharacteristic.Process = originalCharacteristic.Process
            updatedCharacteristic.Selected = originalCharacteristic.Selected
            updatedCharacteristic.SubGroup = originalCharacteristic.SubGroup
            ' State is assigned after Selected, so for Selected, NotSelected and NewlyDetected the
            ' State setter decides the final mSelected. An original with Selected True but State
            ' NewlyDetected ends up with Selected False. This assignment can also change the state
            ' of the updated characteristic's parent.
            updatedCharacteristic.State = originalCharacteristic.State
            updatedCharacteristic.SubGroupIndex = originalCharacteristic.SubGroupIndex
            ' This is a runtime type test: an updated ExtDimension keeps the limit and tolerance
            ' strings it was built with, while any other type takes the old ones.
            If Not TypeOf updatedCharacteristic Is ExtDimension Then
                updatedCharacteristic.DimLowerLimitStr = originalCharacteristic.DimLowerLimitStr
                updatedCharacteristic.DimUpperLimitStr = originalCharacteristic.DimUpperLimitStr
                ' These go through the PlusTolValueStr and MinusTolValueStr setters, so
                ' AddPlusSign and AddMinusSign run again on the copied text.
                updatedCharacteristic.PlusTolValueStr = originalCharacteristic.PlusTolValueStr
                updatedCharacteristic.MinusTolValueStr = originalCharacteristic.MinusTolValueStr
            End If
        End If
    End Sub

    ''' <summary>
    ''' An XML read leaves the characteristic in its annotation's plain child list. Once parents
    ''' are linked again, this files it into the annotation's groups by its SubGroup. A parent that
    ''' is not an annotation, or whose groups already hold it, is left as it is.
    ''' </summary>
    Public Sub resuscitate() Implements iExtAttribute.resuscitate
        Dim parentAnno As ExtCADAnnotation = TryCast(Parent, ExtCADAnnotation)
        If parentAnno Is Nothing Then Return
        For Each group As ArrayList In parentAnno.GetGroupedChildren()
            If group.Contains(Me) Then Return
        Next
        parentAnno.AddChild(Me)
    End Sub

    ''' <summary>
    ''' Reports a change only when the value text differs, using an ordinal, case-sensitive
    ''' comparison, so "10.0" against "10.00" counts as updated. No other field is compared. newObj
    ''' and its ValueString must not be Nothing, because Equals is called on that value.
    ''' </summary>
    Public Function IsUpdated(ByRef newObj As ExtDrariViaCharacteristic) As Boolean
        Return Not newObj.ValueString.Equals(ValueString)
    End Function

    ''' <summary>
    ''' Supplies cell data for the virtual tree list: the "#" column shows AttributeNumber and the
    ''' ValueString column shows ValueString. Any other column gets no CellData from this method.
    ''' </summary>
    Public Overrides Sub VirtualTreeGetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetCellValueInfo)
        Select Case info.Column.Name
            Case DrariVia.ExtDrariViaCharacteristic.CharNo_Field
                info.CellData = Me.AttributeNumber
            Case DrariVia.ExtDrariViaCharacteristic.ValueString_Field
                info.CellData = Me.ValueString
        End Select
    End Sub

    ''' <summary>
    ''' Writes edited cells back for the same two columns. NewCellData is an Object and is converted
    ''' to String when it is assigned to the property. Edits in any other column are ignored here.
    ''' </summary>
    Public Overrides Sub VirtualTreeSetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeSetCellValueInfo)
        Select Case info.Column.Name
            Case DrariVia.ExtDrariViaCharacteristic.CharNo_Field
                AttributeNumber = info.NewCellData
            Case DrariVia.ExtDrariViaCharacteristic.ValueString_Field
                ValueString = info.NewCellData
        End Select
    End Sub

End Class

''' <summary>
''' A dimension characteristic that adds display text placed around the value, plus numeric value,
''' limits, tolerances, precision and chamfer data, alongside the string forms it inherits. Preserve
''' leaves this type's limit and tolerance strings alone.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class ExtDimension
    Inherits ExtDrariViaCharacteristic

    Private mBeforeText As String = ""
    Public Property BeforeText() As String
        Get
            Return mBeforeText
        End Get
        Set(ByVal value As String)
            mBeforeText = value
        End Set
    End Property

    Private mAfterText As String = ""
    Public Property AfterText() As String
        Get
            Return mAfterText
        End Get
        Set(ByVal value As String)
            mAfterText = value
        End Set
    End Property

    Private mPrefixText As String = ""
    Public Property PrefixText() As String
        Get
            Return mPrefixText
        End Get
        Set(ByVal value As String)
            mPrefixText = value
        End Set
    End Property

    Private mSuffixText As String = ""
    Public Property SuffixText() As String
        Get
            Return mSuffixText
        End Get
        Set(ByVal value As String)
            mSuffixText = value
        End Set
    End Property

    Private mAboveText As String = ""
    Public Property AboveText() As String
        Get
            Return mAboveText
        End Get
        Set(ByVal value As String)
            mAboveText = value
        End Set
    End Property

    Private mBelowText As String = ""
    Public Property BelowText() As String
        Get
            Return mBelowText
        End Get
        Set(ByVal value As String)
            mBelowText = value
        End Set
    End Property

    ''' <summary>
    ''' Backing fields for the properties below; the numeric and Boolean fields start at zero and
    ''' False.
    ''' </summary>
    Private mIsAngular As Boolean
    Private mUseDocNomPrec As Boolean
    Private mPrecision As Short
    Private mUnitsByt As Short
    Private mPlusTolPrecision As Short
    Private mPlusTolValue As Double
    Private mMinusTolPrecision As Short
    Private mMinusTolValue As Double
    Private mDimUpperLimit As Double
    Private mDimLowerLimit As Double
    Private mTolType As Short
    Private mValue As Double
    Private mChamferLength As Double
    Private mChamferAngle As Double
    Private mFormat As String = ""
    Public Property Format() As String
        Get
            Return mFormat
        End Get
        Set(ByVal value As String)
            mFormat = value
        End Set
    End Property

    Public Property IsAngular() As Boolean
        Get
            Return mIsAngular
        End Get
        Set(ByVal value As Boolean)
            mIsAngular = value
        End Set
    End Property

    Public Property UseDocNomPrec() As Boolean
        Get
            Return mUseDocNomPrec
        End Get
        Set(ByVal value As Boolean)
            mUseDocNomPrec = value
        End Set
    End Property

    Public Property Precision() As Short
        Get
            Return mPrecision
        End Get
        Set(ByVal value As Short)
            mPrecision = value
        End Set
    End Property

    Public Property UnitsByt() As Short
        Get
            Return mUnitsByt
        End Get
        Set(ByVal value As Short)
            mUnitsByt = value
        End Set
    End Property

    Public Property PlusTolPrecision() As Short
        Get
            Return mPlusTolPrecision
        End Get
        Set(ByVal value As Short)
            mPlusTolPrecision = value
        End Set
    End Property

    Public Property PlusTolValue() As Double
        Get
            Return mPlusTolValue
        End Get
        Set(ByVal value As Double)
            mPlusTolValue = value
        End Set
    End Property

    Public Property MinusTolPrecision() As Short
        Get
            Return mMinusTolPrecision
        End Get
        Set(ByVal value As Short)
            mMinusTolPrecision = value
        End Set
    End Property

    Public Property MinusTolValue() As Double
        Get
            Return mMinusTolValue
        End Get
        Set(ByVal value As Double)
            mMinusTolValue = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric counterparts of the inherited DimUpperLimitStr and DimLowerLimitStr; nothing in this
    ''' class keeps the numeric and text forms in agreement.
    ''' </summary>
    Public Property DimUpperLimit() As Double
        Get
            Return mDimUpperLimit
        End Get
        Set(ByVal value As Double)
            mDimUpperLimit = value
        End Set
    End Property

    Public Property DimLowerLimit() As Double
        Get
            Return mDimLowerLimit
        End Get
        Set(ByVal value As Double)
            mDimLowerLimit = value
        End Set
    End Property

    Public Property Value() As Double
        Get
            Return mValue
        End Get
        Set(ByVal value As Double)
            mValue = value
        End Set
    End Property

    Public Property TolType() As Short
        Get
            Return mTolType
        End Get
        Set(ByVal value As Short)
            mTolType = value
        End Set
    End Property

    Public Property ChamferLength() As Double
        Get
            Return mChamferLength
        End Get
        Set(ByVal value As Double)
            mChamferLength = value
        End Set
    End Property

    Public Property ChamferAngle() As Double
        Get
            Return mChamferAngle
        End Get
        Set(ByVal value As Double)
            mChamferAngle = value
        End Set
    End Property

    Private mIsOverridenDimension As Boolean
    Public Property IsOverriddenDimension() As Boolean
        Get
            Return mIsOverridenDimension
        End Get
        Set(ByVal value As Boolean)
            mIsOverridenDimension = value
        End Set
    End Property

    Private mIsBasicDimension As Boolean
    Public Property IsBasicDimension() As Boolean
        Get
            Return mIsBasicDimension
        End Get
        Set(ByVal value As Boolean)
            mIsBasicDimension = value
        End Set
    End Property

    Private mIsInspectionDim As Boolean
    Public Property IsInspectionDimension() As Boolean
        Get
            Return mIsInspectionDim
        End Get
        Set(ByVal value As Boolean)
            mIsInspectionDim = value
        End Set
    End Property

    Private mIsReferenceDimension As Boolean
    Public Property IsReferenceDimension() As Boolean
        Get
            Return mIsReferenceDimension
        End Get
        Set(ByVal value As Boolean)
            mIsReferenceDimension = value
        End Set
    End Property

    Private mIsFractional As Boolean
    Public Property IsFractional() As Boolean
        Get
            Return mIsFractional
        End Get
        Set(ByVal value As Boolean)
            mIsFractional = value
        End Set
    End Property


    ''' <summary>
    ''' Private, so it can be reached only from inside ExtDimension; it builds a dimension with no
    ''' parent and with an empty name and guid.
    ''' </summary>
    Private Sub New()
        MyBase.New(Nothing, "", "")
        AttributeType = ExtAttributeType_e.Dimension
        SubType = ExtAttributeSubType_e.Length
    End Sub

    ''' <summary>
    ''' The base constructor has already stored dimensionName in mName, and the Name assignment
    ''' writes the same value again. Type and subtype are set after the base constructor runs, so
    ''' the subtype changes from the base default NA to Length.
    ''' </summary>
    Public Sub New(ByVal parent As ExtCADObject, ByVal dimensionName As String, ByVal guid As String)
        MyBase.New(parent, dimensionName, guid)
        Me.Name = dimensionName
        AttributeType = ExtAttributeType_e.Dimension
        SubType = ExtAttributeSubType_e.Length
    End Sub

End Class

''' <summary>
''' A note characteristic; its constructors only change AttributeType to Note and leave SubType at
''' NA along with every other base default.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class ExtNote
    Inherits ExtDrariViaCharacteristic

    ''' <summary>
    ''' Public, and builds an unparented note with an empty name and guid, whose state is Selected
    ''' from the base constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New(Nothing, "", "")
        MyBase.AttributeType = ExtAttributeType_e.Note
    End Sub

    Public Sub New(ByVal parent As ExtCADObject, ByVal name As String, ByVal guid As String)
        MyBase.New(parent, name, guid)
        Me.Name = name
        MyBase.AttributeType = ExtAttributeType_e.Note
    End Sub

End Class

''' <summary>
''' A hole callout characteristic; its constructors set AttributeType to HoleCallout and leave
''' SubType at NA.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class ExtHoleCallout
    Inherits ExtDrariViaCharacteristic

    ''' <summary>
    ''' Builds an unparented hole callout with an empty name and guid.
    ''' </summary>
    Public Sub New()
        MyBase.New(Nothing, "", "")
        MyBase.AttributeType = ExtAttributeType_e.HoleCallout
    End Sub

    Public Sub New(ByVal parent As ExtCADObject, ByVal name As String, ByVal guid As String)
        MyBase.New(parent, name, guid)
        Me.Name = name
        MyBase.AttributeType = ExtAttributeType_e.HoleCallout
    End Sub
End Class

''' <summary>
''' A geometric tolerance characteristic whose constructors set the subtype to Position and mark it
''' as toleranced; both values can be changed afterwards through their properties.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class ExtGTOL
    Inherits ExtDrariViaCharacteristic

    Public Sub New()
        MyBase.New(Nothing, "", "")
        MyBase.AttributeType = ExtAttributeType_e.GTOL
        MyBase.SubType = ExtAttributeSubType_e.Position
        MyBase.IsToleranced = True
    End Sub

    ''' <summary>
    ''' The base constructor runs first, so these assignments replace its Dimension type and NA
    ''' subtype defaults.
    ''' </summary>
    Public Sub New(ByVal parent As ExtCADObject, ByVal gtolName As String, ByVal guid As String)
        MyBase.New(parent, gtolName, guid)
        Me.Name = gtolName
        MyBase.AttributeType = ExtAttributeType_e.GTOL
        MyBase.SubType = ExtAttributeSubType_e.Position
        MyBase.IsToleranced = True
    End Sub
End Class
