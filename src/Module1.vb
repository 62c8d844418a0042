''' <summary>
''' Keeps a DataView, a process id and a flag in module-level storage that SharedData reads and
''' writes. Every SharedData instance therefore shares the same three values. Until a setter runs,
''' they start as Nothing, 0 and False.
''' </summary>
Module Module1
    Private dv As DataView
    Private procid As Integer = 0
    Private resumeraterflag As Boolean
    Public Class SharedData
        Public Function setview(ByVal a As DataView)
            dv = a
        End Function
        Public Function getdataview() As DataView
            Return dv
        End Function
        Public Function setresumeraterflag(ByVal f As Boolean)
            resumeraterflag = f
        End Function
        Public Function getresumeraterflag() As Boolean
            Return resumeraterflag
        End Function
        Public Function setpid(ByVal a As Integer)
            procid = a
        End Function
        Public Function getpid() As Integer
            Return procid
        End Function
    End Class


End Module
