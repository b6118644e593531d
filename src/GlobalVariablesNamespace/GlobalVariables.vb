' Keeps the minimum and maximum price as shared module state and reports changes through a private
' event. Each setter stores a value only when it differs from the current one, then raises
' PropertyChanged with the property name and new value. Listeners can join only through
' SubscribeToPropertyChanged, so they must subscribe before a change to see it.
' ForceNotifyPropertyChanged re-raises a property's current value by name.
Imports System.Reflection

Namespace GlobalVariablesNamespace
Public Module GlobalVariables
    Private _MinPrice As Integer
    Private _MaxPrice As Integer

    Public Property MinPrice As Integer
        Get
            Return _MinPrice
        End Get
        Set(value As Integer)
            ' Assigning the value it already holds raises nothing: setting MinPrice to 5 twice
            ' notifies once.
            If SetIfChanged(value, _MinPrice) Then RaiseEvent PropertyChanged(NameOf(MinPrice), value)
        End Set
    End Property

    Public Property MaxPrice As Integer
        Get
            Return _MaxPrice
        End Get
        Set(value As Integer)
            If SetIfChanged(value, _MaxPrice) Then RaiseEvent PropertyChanged(NameOf(MaxPrice), value)
        End Set
    End Property

#Region "Raise event if the property was changed"
    Private Event PropertyChanged As PropertyChangedHandler

    ''' <summary>
    ''' Returns True only when it actually stores the value; because field is ByRef, the assignment
    ''' updates the caller's backing field.
    ''' </summary>
    Friend Function SetIfChanged(Of T)(value As T, ByRef field As T) As Boolean
        If value Is Nothing And field Is Nothing Then
            'they are the same
            Return False
        ElseIf value Is Nothing And Not field Is Nothing Then
            field = value
            Return True
        ElseIf Not value.Equals(field) Then
            field = value
            Return True
        End If
        Return False
    End Function

    Friend Sub SubscribeToPropertyChanged(callback As Action(Of String, Object))
        ' Each call adds a new wrapper, so subscribing one callback twice delivers every change to
        ' it twice.
        AddHandler PropertyChanged, Sub(name, value) callback(name, value)
    End Sub

    Friend Sub ForceNotifyPropertyChanged(propertyName As String)
        ' An unknown name gives Nothing, and then no event is raised.
        Dim p = GetType(GlobalVariables).GetProperty(propertyName, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        ' GetValue takes Nothing because module properties are static and have no instance.
        If Not p Is Nothing Then RaiseEvent PropertyChanged(propertyName, p.GetValue(Nothing))
    End Sub

    Private Delegate Sub PropertyChangedHandler(propertyName As String, propertyValue As Object)
#End Region
End Module
End Namespace
