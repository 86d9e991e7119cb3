' Exposes two public functions, each returning the string that clHash computes from one private
' constant with the ghdoSHA384 option.
Namespace NorreLio.ObberenUpdater
Module mPalladWeb
    Private Const Vala As String = "<SERVICE_SECRET_1>"
    Private Const Val2a As String = "<SERVICE_SECRET_2>"
    Public Function PalladVal() As String
        ' Each call creates its own clHash instance rather than reusing one.
        Dim HashVals1 As New clHash
        Return HashVals1.Compute(Vala, clHash.GenOp.ghdoSHA384)
    End Function
    Public Function PalladVal2() As String
        Dim HashVals1 As New clHash
        Return HashVals1.Compute(Val2a, clHash.GenOp.ghdoSHA384)
    End Function
End Module
End Namespace
