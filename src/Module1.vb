Imports System.Data.OleDb
Module Module1
    ''' <summary>
    ''' The data file is Account-1819.mdb, in the startup folder beside the executable.
    ''' </summary>
    Public cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\Account-1819.mdb")
    Public cmd As OleDbCommand
    Public adp As OleDbDataAdapter
    Public st As String
End Module
