Imports System.Data.Sql

Public Class ContactsBusiness
    Public Data As DataSet
    ''' <summary>
    ''' Loads into Data the products that this contact introduced, that are flagged as new business
    ''' and that are not yet completed.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal ContactRef As String)
        Try
            Dim SQL As String
            Dim DS As DataSet
            Dim DR As DataRow
            SQL = "SELECT ClientProducts.* FROM [ClientProducts] WHERE [NewBusinessComplete] Is Null AND [NewBusiness]<>0 AND [Introducer]=" & DataAccess.dbS(ContactRef)
            Data = DataAccess.GetDataSet(SQL, DBvalue)
            SQL = "SELECT ClientProducts.* FROM [ClientProducts] WHERE [NewBusinessComplete] Is Null AND [NewBusiness]<>0 AND [Introducer]=" & DataAccess.dbS(ContactRef)
            DS = DataAccess.GetDataSet(SQL, DBvalue)
            For Each DR In DS.Tables(0).Rows
            Next
            ' Renames the result table so consumers can reach it as Data.Tables("Products").
            Data.Tables(0).TableName = "Products"
        Catch ex As Exception
            ' Errors are reported rather than thrown, so Data may be Nothing, or may lack a
            ' "Products" table, when the constructor returns.
            DataAccess.ShowError(ex, "Error in crmdba.ContactsBusiness")
        End Try
    End Sub
End Class
