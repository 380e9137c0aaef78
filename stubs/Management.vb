' A stand-in for Windows Management Instrumentation (System.Management), a Windows service this
' machine lacks. It answers from a repository file, named by the environment variable
' WMI_REPOSITORY, that stands in for the machine's WMI repository: a line [ClassName] begins an
' instance of that class, and the Name=Value lines under it are its properties. Class and
' property names match without regard to case, as in WMI.
Namespace System.Management

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PropertyData
        Public ReadOnly Value As Object

        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Implements IDisposable

        Private ReadOnly path As String
        Friend values As Dictionary(Of String, String)

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        Friend Sub New(ByVal values As Dictionary(Of String, String))
            Me.values = values
        End Sub

        ' Binds to the instance that a path Class.Key="Value" names.
        Public Sub [Get]()
            Dim dot As Integer = path.IndexOf("."c)
            Dim pair() As String = path.Substring(dot + 1).Split(New Char() {"="c}, 2)
            For Each instance As ManagementObject In ManagementClass.Instances(path.Substring(0, dot))
                If instance.values.ContainsKey(pair(0)) AndAlso instance.values(pair(0)) = pair(1).Trim(""""c) Then
                    values = instance.values
                    Return
                End If
            Next
            Throw New ManagementException("Not found: " & path)
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                If Not values.ContainsKey(name) Then Throw New ManagementException("Not found: " & name)
                Return values(name)
            End Get
        End Property

        Public ReadOnly Property Properties(ByVal name As String) As PropertyData
            Get
                Return New PropertyData(Me(name))
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementClass
        Private ReadOnly path As String

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return Instances(path)
        End Function

        ' Reads the class's instances from the repository file; a class with none is unknown.
        Friend Shared Function Instances(ByVal className As String) As ManagementObjectCollection
            Dim found As New ManagementObjectCollection
            Dim current As Dictionary(Of String, String) = Nothing
            For Each line As String In IO.File.ReadAllLines(Environment.GetEnvironmentVariable("WMI_REPOSITORY"))
                line = line.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    current = Nothing
                    If String.Equals(line.Substring(1, line.Length - 2), className, StringComparison.OrdinalIgnoreCase) Then
                        current = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                        found.Add(New ManagementObject(current))
                    End If
                ElseIf current IsNot Nothing AndAlso line.Contains("=") Then
                    Dim pair() As String = line.Split(New Char() {"="c}, 2)
                    current(pair(0).Trim()) = pair(1).Trim()
                End If
            Next
            If found.Count = 0 Then Throw New ManagementException("Invalid class: " & className)
            Return found
        End Function
    End Class

    Public Class SelectQuery
        Friend ReadOnly QueryString As String

        Public Sub New(ByVal queryString As String)
            Me.QueryString = queryString
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly query As SelectQuery

        Public Sub New(ByVal query As SelectQuery)
            Me.query = query
        End Sub

        ' "Select * from Class" gives the class's instances.
        Public Function [Get]() As ManagementObjectCollection
            Dim text As String = query.QueryString
            Dim at As Integer = text.LastIndexOf(" from ", StringComparison.OrdinalIgnoreCase)
            Return ManagementClass.Instances(text.Substring(at + 6).Trim())
        End Function
    End Class
End Namespace
