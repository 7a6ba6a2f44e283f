''' <summary>
''' Groups four parameterless set-off functions for capital-gain categories, each returning a Long.
''' </summary>
Public Class clsChapVIAAdjust
    Public Function STCG15SetOff() As Long

    End Function
    Public Function LTCG20SetOff() As Long

    End Function
    Public Function LTCG112ASetOff() As Long

    End Function
    Public Function LTCG10Setoff() As Long

    End Function
End Class
