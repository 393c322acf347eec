Imports System.Data.SqlClient

' Shared connection and product-query state of Barang and Find_Barang (the same names as 002's
' Public_Var and 001's GlobalVariable).
Module Public_Var
    Public SQL_Conn As New SQL_DB.SQL_Connection
    Public Reader As SqlDataReader

    Public strSQLBarang As String
    Public cmdBarang As SqlCommand
    Public daBarang As SqlDataAdapter
    Public dsBarang As New DataSet
    Public dtBarang As New DataTable
End Module
