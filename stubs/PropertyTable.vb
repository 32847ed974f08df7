' Stand-in for the property-bag library that the settings dialog gives to its PropertyGrid:
' a table of named values, each described by a PropertySpec, shown as one typed row per spec.

Public Class PropertySpec
    Private ReadOnly mName As String
    Private ReadOnly mDefaultValue As Object
    Friend ReadOnly PropertyType As Type
    Friend ReadOnly Attributes As New List(Of Attribute)

    Public Sub New(ByVal name As String, ByVal type As Type, ByVal category As String, ByVal description As String, ByVal defaultValue As Object)
        mName = name
        PropertyType = type
        mDefaultValue = defaultValue
        Attributes.Add(New CategoryAttribute(category))
        Attributes.Add(New DescriptionAttribute(description))
    End Sub

    Public Sub New(ByVal name As String, ByVal type As Type, ByVal category As String, ByVal description As String, ByVal defaultValue As Object, ByVal editorType As Type, ByVal converterType As Type)
        Me.New(name, type, category, description, defaultValue)
        If editorType IsNot Nothing Then Attributes.Add(New EditorAttribute(editorType, GetType(Drawing.Design.UITypeEditor)))
        If converterType IsNot Nothing Then Attributes.Add(New TypeConverterAttribute(converterType))
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return mName
        End Get
    End Property

    Public ReadOnly Property DefaultValue() As Object
        Get
            Return mDefaultValue
        End Get
    End Property
End Class

Public Class PropertyTable
    Implements ICustomTypeDescriptor

    Private ReadOnly mProperties As New List(Of PropertySpec)
    Private ReadOnly mValues As New Dictionary(Of String, Object)

    Public ReadOnly Property Properties() As List(Of PropertySpec)
        Get
            Return mProperties
        End Get
    End Property

    Default Public Property Item(ByVal name As String) As Object
        Get
            ' In this stub a name that was never set throws KeyNotFoundException. The real table
            ' keeps its values in a Hashtable and returns Nothing for such a name.
            Return mValues(name)
        End Get
        Set(ByVal value As Object)
            mValues(name) = value
        End Set
    End Property

    Private Class SpecDescriptor
        Inherits PropertyDescriptor
        Private ReadOnly Spec As PropertySpec

        Public Sub New(ByVal spec As PropertySpec)
            MyBase.New(spec.Name, spec.Attributes.ToArray())
            Me.Spec = spec
        End Sub

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return GetType(PropertyTable)
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return Spec.PropertyType
            End Get
        End Property

        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return CType(component, PropertyTable)(Spec.Name)
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
            CType(component, PropertyTable)(Spec.Name) = value
            OnValueChanged(component, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' In this stub a reset is never offered, and ResetValue does nothing. The real descriptor
        ''' offers a reset when the spec has a default that differs from the current value, and
        ''' performs it by setting that default.
        ''' </summary>
        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            Return False
        End Function

        Public Overrides Sub ResetValue(ByVal component As Object)
        End Sub

        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            Return Not Equals(GetValue(component), Spec.DefaultValue)
        End Function
    End Class

    Public Function GetProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        Dim descriptors As New List(Of PropertyDescriptor)
        For Each spec As PropertySpec In mProperties
            descriptors.Add(New SpecDescriptor(spec))
        Next
        Return New PropertyDescriptorCollection(descriptors.ToArray())
    End Function

    Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        Return GetProperties(Nothing)
    End Function

    Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
        Return TypeDescriptor.GetAttributes(Me, True)
    End Function

    Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
        Return TypeDescriptor.GetClassName(Me, True)
    End Function

    Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
        Return TypeDescriptor.GetComponentName(Me, True)
    End Function

    Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
        Return TypeDescriptor.GetConverter(Me, True)
    End Function

    Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
        Return TypeDescriptor.GetDefaultEvent(Me, True)
    End Function

    Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
        Return TypeDescriptor.GetDefaultProperty(Me, True)
    End Function

    Public Function GetEditor(ByVal editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
        Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
    End Function

    Public Function GetEvents(ByVal attributes() As Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, attributes, True)
    End Function

    Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, True)
    End Function

    Public Function GetPropertyOwner(ByVal pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
        Return Me
    End Function
End Class
