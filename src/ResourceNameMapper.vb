Public Class ResourceNameMapper
    Public Shared Function MapResourceName(ByVal name As String) As String
        Select Case name
            Case "@cl24"
                Return "l"
            Case "@cl28"
                Return "p"
            Case "@cl40"
                Return "k"
            Case "@cl41"
                Return "TFMClient___Fenravan_Tfm.Resources"
            Case "@cl68"
                Return "j"
        End Select
        ' Any unlisted name, including Nothing, falls through to "l", the same result as "@cl24".
        Return "l"
    End Function
End Class
