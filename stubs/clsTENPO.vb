'********************************************************************************
' Stand-in for clsTENPO, the larger system's store master class: MT1205 only hands it the
' connection and the common class.
'********************************************************************************
Imports Npgsql

Namespace clsTENPO

    Public Class mclsTENPO
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
    End Class

End Namespace
