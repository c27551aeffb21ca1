' ComboItem pairs a display string with an integer value and returns the string from ToString,
' which list controls show. Comparer sorts objects of type T by a property named at construction,
' read by reflection, optionally descending.
Imports System.Collections.Generic

Namespace bribelix
Public Class ComboItem
    Private _Display As String
    Private _Data As Integer

    Public Sub New(ByVal DisplayMember As String, ByVal DataMember As Integer)
        _Display = DisplayMember
        _Data = DataMember
    End Sub

    Public Property Display() As String
        Get
            Return _Display
        End Get
        Set(ByVal value As String)
            _Display = value
        End Set
    End Property

    Public Property Data() As Integer
        Get
            Return _Data
        End Get
        Set(ByVal value As Integer)
            _Data = value
        End Set
    End Property

    Public Overrides Function tostring() As String
        tostring = _Display
    End Function
End Class
'
Public Class Comparer(Of T)
    Implements Collections.Generic.IComparer(Of T)
    Private _sortProperty As Reflection.PropertyInfo
    Private _sortDescending As Boolean

    Public Sub New(ByVal sortFieldName As String, ByVal sortDescending As Boolean)
        ' GetProperty returns Nothing for an unknown or misspelled name; Compare then fails on
        ' first use rather than here.
        _sortProperty = GetType(T).GetProperty(sortFieldName)
        _sortDescending = sortDescending
    End Sub

    Public Function Compare(ByVal x As T, ByVal y As T) As Integer _
                    Implements Collections.Generic.IComparer(Of T).Compare
        Dim propX As IComparable = _
                DirectCast(_sortProperty.GetValue(x, Nothing), IComparable)
        Dim propY As Object = _
                _sortProperty.GetValue(y, Nothing)
        ' Only x's value is cast to IComparable; y's value goes to CompareTo as Object, and a
        ' Nothing value for x throws.
        Dim result As Integer = propX.CompareTo(propY)

        If _sortDescending Then
            Return (-result)
        Else
            Return result
        End If
    End Function
End Class
'
End Namespace
