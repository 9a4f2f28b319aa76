' Stand-in for Windows' WMI on a machine without it: "Select * from <Class>" reads the instances
' of <Class> from <Class>.tsv in the folder that WMI_DATA names (first line the property names);
' an empty cell is a null property.
Public Class ManagementObjectSearcher
    Implements IDisposable
    Private ReadOnly queryString As String

    Public Sub New(ByVal queryString As String)
        Me.queryString = queryString
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim result As New ManagementObjectCollection
        Dim file = IO.Path.Combine(If(Environment.GetEnvironmentVariable("WMI_DATA"), ""), queryString.Split(" "c).Last() & ".tsv")
        If Not IO.File.Exists(file) Then Return result
        Dim lines = IO.File.ReadAllLines(file)
        Dim names = lines(0).Split(ControlChars.Tab)
        For Each line In lines.Skip(1)
            Dim instance As New ManagementBaseObject
            Dim values = line.Split(ControlChars.Tab)
            For i = 0 To names.Length - 1
                instance.properties(names(i)) = If(values(i) = "", Nothing, values(i))
            Next
            result.Add(instance)
        Next
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class ManagementObjectCollection
    Inherits List(Of ManagementBaseObject)
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class ManagementBaseObject
    Friend ReadOnly properties As New Dictionary(Of String, Object)

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return properties(propertyName)
        End Get
    End Property
End Class
