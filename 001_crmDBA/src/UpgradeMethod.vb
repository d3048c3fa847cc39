' Signature for an upgrade step that takes an OleDb connection and database kind and returns
' Boolean.
Imports System.Data.OleDb
Public Delegate Function UpgradeMethod(ByVal Connection As OleDb.OleDbConnection, ByVal DataBase As DataBase) As Boolean
