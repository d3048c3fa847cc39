' Builds SELECT queries on the Firms and AdvisorAudit tables and runs them through the DataAccess
' helpers with the DBSetting given to the constructor. Each method can narrow its query by branch,
' then names the first result table after its source table.
#Region "Imports"
Option Strict On
Option Explicit On
#End Region
Namespace Compliance
    Public Class Search

#Region "Member Variables"

        Private m_dbSetting As DataAccess.DBSetting

#End Region

#Region "Constructors"

        Public Sub New(ByVal DBSetting As DataAccess.DBSetting)
            m_dbSetting = DBSetting
        End Sub

#End Region

#Region "Methods"

        Public Function GetFirmsDataSet(Optional ByVal branch As String = "") As DataSet
            '----------------------------------------------------------------------------
            ' Name : GetFirmsDataSet
            '
            ' Inputs : branch (optional) - used to limit the search by branch
            '
            ' Outputs : DataSet
            '----------------------------------------------------------------------------

            Dim strSql As String = "SELECT * From Firms"
            ' An empty branch, which is the default, leaves the query unfiltered, so every firm
            ' row is returned.
            If branch <> "" Then
                strSql += " Where Branch = " + DataAccess.dbS(branch)
            End If

            Dim ds As DataSet = DataAccess.GetDataSet(strSql, m_dbSetting, "")
            ' Expects the returned DataSet to hold at least one table; renaming it lets callers
            ' look it up as Firms.
            ds.Tables(0).TableName = "Firms"

            Return ds
        End Function

        Public Function GetOpenAuditsDataSet(Optional ByVal branch As String = "") As DataSet
            '----------------------------------------------------------------------------
            ' Name : GetOpenAuditsDataSet
            '
            ' Inputs : branch (optional) - used to limit the search by branch
            '
            ' Outputs : DataSet
            '----------------------------------------------------------------------------

            Dim strSql As String = "SELECT * From AdvisorAudit WHERE status <> 'Complete'"
            ' The base query already has a WHERE clause, so the branch filter is joined with AND;
            ' audits whose status is Complete are never returned.
            If branch <> "" Then
                strSql += " AND branch = " + DataAccess.dbS(branch)
            End If

            Dim ds As DataSet = DataAccess.GetDataSet(strSql, m_dbSetting, "")
            ds.Tables(0).TableName = "AdvisorAudit"

            Return ds
        End Function

#End Region

    End Class
End Namespace
