Option Strict On
Option Explicit On 

Imports System.Data.SqlClient
Imports crmDBA.dsSesame

Public Class SesameData

#Region "Properties"

    ''' <summary>
    ''' Guard flag for every database method. AssertDBSetting checks this flag rather than
    ''' mDBSetting itself. Only the DBSetting setter turns it on, so assigning Nothing still counts
    ''' as set.
    ''' </summary>
    Private Shared mDBSet As Boolean = False
    ''' <summary>
    ''' Connection settings shared by every caller in the process, because all members are Shared.
    ''' They are passed to each DataAccess call.
    ''' </summary>
    Private Shared mDBSetting As DataAccess.DBSetting = Nothing

    ''' <summary>
    ''' Private, so the class cannot be instantiated; it is used only through its Shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Must be assigned before any insert or lookup. The getter has no guard and returns the
    ''' current value, which is Nothing until the setter has run.
    ''' </summary>
    Public Shared Property DBSetting() As DataAccess.DBSetting
        Get
            Return mDBSetting
        End Get
        Set(ByVal Value As DataAccess.DBSetting)
            mDBSetting = Value
            mDBSet = True
        End Set
    End Property

    ''' <summary>
    ''' Called first by the insert and lookup methods, so a missing configuration fails with this
    ''' message before any SQL is built.
    ''' </summary>
    Private Shared Sub AssertDBSetting()

        If mDBSet = False Then
            Throw New Exception("DBSetting must be set before accessing SesameData.DataSet")
        End If

    End Sub



#End Region

#Region "MortgageDetails"

    ''' <summary>
    ''' Writes one SesameMortgageDetails row. In the same SQL batch it marks the matching
    ''' ClientProducts row, with the same ClientRef and ID, as submitted. The Boolean is whatever
    ''' DataAccess.RunSQL reports for the whole batch.
    ''' </summary>
    Public Shared Function MortgageDetails_Insert(ByVal drMortgageDetails As MortgageDetailsRow) As Boolean
        AssertDBSetting()
        Dim cmd As SqlCommand

        ' The trailing Update reuses @ClientRef and @ID from the insert, so the detail row and the
        ' status change always target the same client product. For example, ClientRef 'C1' with ID
        ' '7' inserts a row keyed C1/7 and updates only product C1/7. @SubmissionCode is used only
        ' by the Update.
        Dim sql As String = "Insert Into SesameMortgageDetails " & _
        "(ClientRef,ID,LenderID,PackagerID,RepaymentType,SchemaVer,DateBusinessWritten,Address1,Address2,Address3,Address4,PostCode," & _
        "BOA,ProcFee,ClientFee,AmtBorrowed,MTerm,SelfCert,HLTV,ForeignCurrencyInd,ConsDebtInd,RTB,ClientTitle1,ClientFirstName1," & _
        "ClientSurname1,ClientDOB1,ClientTitle2,ClientFirstName2,ClientSurname2,ClientDOB2,Holder) " & _
        "Values(@ClientRef,@ID,@LenderID,@PackagerID,@RepaymentType,@SchemaVer,@DateBusinessWritten,@Address1,@Address2,@Address3,@Address4,@PostCode," & _
        "@BOA,@ProcFee,@ClientFee,@AmtBorrowed,@MTerm,@SelfCert,@HLTV,@ForeignCurrencyInd,@ConsDebtInd,@RTB,@ClientTitle1,@ClientFirstName1," & _
        "@ClientSurname1,@ClientDOB1,@ClientTitle2,@ClientFirstName2,@ClientSurname2,@ClientDOB2,@Holder) " & _
        "; Update ClientProducts Set CorporateSubmissionStatusCode=@SubmissionCode Where ClientRef=@ClientRef and ID=@ID"

        ' No connection is attached here. The command only holds the text and parameters that
        ' SqlCommandTextWithValues turns into the statement passed to RunSQL.
        cmd = New SqlCommand(sql)

        With cmd.Parameters
            .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = drMortgageDetails.ClientRef
            .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = drMortgageDetails.ID
            .Add(New SqlParameter("@LenderID", SqlDbType.Int)).Value = drMortgageDetails.LenderID
            .Add(New SqlParameter("@SchemaVer", SqlDbType.Int)).Value = drMortgageDetails.SchemaVer
            .Add(New SqlParameter("@DateBusinessWritten", SqlDbType.DateTime)).Value = drMortgageDetails.DateBusinessWritten
            .Add(New SqlParameter("@Address1", SqlDbType.VarChar, 60)).Value = drMortgageDetails.Address1
            .Add(New SqlParameter("@Address2", SqlDbType.VarChar, 60)).Value = drMortgageDetails.Address2
            .Add(New SqlParameter("@Address3", SqlDbType.VarChar, 60)).Value = drMortgageDetails.Address3
            .Add(New SqlParameter("@Address4", SqlDbType.VarChar, 60)).Value = drMortgageDetails.Address4
            .Add(New SqlParameter("@PostCode", SqlDbType.VarChar, 15)).Value = drMortgageDetails.PostCode
            .Add(New SqlParameter("@BOA", SqlDbType.VarChar, 50)).Value = drMortgageDetails.BOA
            .Add(New SqlParameter("@ProcFee", SqlDbType.Decimal)).Value = drMortgageDetails.ProcFee
            .Add(New SqlParameter("@ClientFee", SqlDbType.Decimal)).Value = drMortgageDetails.ClientFee
            .Add(New SqlParameter("@AmtBorrowed", SqlDbType.Decimal)).Value = drMortgageDetails.AmtBorrowed
            .Add(New SqlParameter("@MTerm", SqlDbType.Int)).Value = drMortgageDetails.MTerm
            .Add(New SqlParameter("@SelfCert", SqlDbType.Bit)).Value = drMortgageDetails.SelfCert
            .Add(New SqlParameter("@HLTV", SqlDbType.Bit)).Value = drMortgageDetails.HLTV
            .Add(New SqlParameter("@ForeignCurrencyInd", SqlDbType.Bit)).Value = drMortgageDetails.ForeignCurrencyInd
            .Add(New SqlParameter("@ConsDebtInd", SqlDbType.Bit)).Value = drMortgageDetails.ConsDebtInd
            .Add(New SqlParameter("@RTB", SqlDbType.Bit)).Value = drMortgageDetails.RTB
            .Add(New SqlParameter("@ClientTitle1", SqlDbType.VarChar)).Value = drMortgageDetails.ClientTitle1
            .Add(New SqlParameter("@ClientFirstName1", SqlDbType.VarChar)).Value = drMortgageDetails.ClientFirstName1
            .Add(New SqlParameter("@ClientSurname1", SqlDbType.VarChar)).Value = drMortgageDetails.ClientSurname1
            ' Reading ClientDOB1 from a typed row whose column is null throws, so the null check
            ' must come before the getter.
            If drMortgageDetails.IsClientDOB1Null Then
                .Add(New SqlParameter("@ClientDOB1", SqlDbType.DateTime)).Value = Nothing
            Else
                .Add(New SqlParameter("@ClientDOB1", SqlDbType.DateTime)).Value = drMortgageDetails.ClientDOB1
            End If
            .Add(New SqlParameter("@ClientTitle2", SqlDbType.VarChar)).Value = drMortgageDetails.ClientTitle2
            .Add(New SqlParameter("@ClientFirstName2", SqlDbType.VarChar)).Value = drMortgageDetails.ClientFirstName2
            .Add(New SqlParameter("@ClientSurname2", SqlDbType.VarChar)).Value = drMortgageDetails.ClientSurname2
            If drMortgageDetails.IsClientDOB2Null Then
                .Add(New SqlParameter("@ClientDOB2", SqlDbType.DateTime)).Value = Nothing
            Else
                .Add(New SqlParameter("@ClientDOB2", SqlDbType.DateTime)).Value = drMortgageDetails.ClientDOB2
            End If
            .Add(New SqlParameter("@Holder", SqlDbType.Int)).Value = drMortgageDetails.Holder
            ' PackagerID is the one column given System.DBNull.Value explicitly, with IsNullable
            ' set. It is handled separately because the typed PackagerID getter cannot be read
            ' when the column is null.
            Dim spm As SqlParameter
            spm = New SqlParameter("@PackagerID", SqlDbType.Int)
            spm.IsNullable = True
            If drMortgageDetails.IsPackagerIDNull Then
                spm.Value = System.DBNull.Value
            Else
                spm.Value = drMortgageDetails.PackagerID
            End If
            .Add(spm)
            .Add(New SqlParameter("@RepaymentType", SqlDbType.Int)).Value = drMortgageDetails.RepaymentType

            ' The status is fixed to Submitted whatever the row holds, so every insert through
            ' this method also flags the product as submitted.
            .Add(New SqlParameter("@SubmissionCode", SqlDbType.Int)).Value = CorporateSubmissionStatusCode.Submitted

        End With

        ' The command text, with its parameter values, is run against mDBSetting; both statements
        ' of the batch go out together.
        Return DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

    End Function

    Public Shared Function MortgageDetails_Update(ByVal drMortgageDetails As MortgageDetailsRow) As Boolean
        Throw New Exception("Not implemented")
    End Function

    ''' <summary>
    ''' Ignores RowState and always inserts, so saving a row that is already stored goes through the
    ''' insert path as well.
    ''' </summary>
    Public Shared Function MortgageDetails_Save(ByVal drMortgageDetails As MortgageDetailsRow) As Boolean

        Return SesameData.MortgageDetails_Insert(drMortgageDetails)

    End Function

    ''' <summary>
    ''' Finds the stored mortgage details for one client product, keyed by the product row's
    ''' ClientRef and ID.
    ''' </summary>
    Public Shared Function GetMortgageDetailsByClientProduct(ByVal drProduct As crmDba.ClientDataSet.ClientProductsRow) As MortgageDetailsRow
        AssertDBSetting()
        Dim cmd As SqlCommand
        Dim sql As String = "Select * From SesameMortgageDetails Where ClientRef=@ClientRef " & _
                                  "  And ID=@ID"

        cmd = New SqlCommand(sql)

        With cmd.Parameters
            .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = drProduct.ClientRef
            .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = drProduct.ID
        End With

        Dim ds As New MortgageDetailsDataTable

        ' The first result table is merged into a new, empty typed table, so its rows can be cast
        ' to MortgageDetailsRow. Columns come from the Select * output.
        ds.Merge(DataAccess.GetDataSet(DataAccess.SqlCommandTextWithValues(cmd), DBSetting).Tables(0))

        ' Only the first matching row is returned. If nothing matches, the function reaches End
        ' Function without a Return and yields Nothing, which callers must test for.
        If ds.Rows.Count > 0 Then
            Return CType(ds.Rows(0), MortgageDetailsRow)
        End If

    End Function

#End Region

#Region "Insurance Details"
    Private Shared Sub SetInsurancetailsParameters(ByVal drInsuranceDetails As dsSesame.InsuranceDetailsRow, ByVal cmd As SqlCommand)
        With cmd.Parameters
            .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = drInsuranceDetails.ClientRef
            .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = drInsuranceDetails.ID
            .Add(New SqlParameter("@InsurerID", SqlDbType.Int)).Value = drInsuranceDetails.InsurerID
            .Add(New SqlParameter("@GINetwork", SqlDbType.Int)).Value = drInsuranceDetails.GINetwork
            .Add(New SqlParameter("@ProductID", SqlDbType.Int)).Value = drInsuranceDetails.ProductID
            .Add(New SqlParameter("@SubmissionCode", SqlDbType.Int)).Value = CorporateSubmissionStatusCode.Submitted
            .Add(New SqlParameter("@SchemaVer", SqlDbType.Int)).Value = drInsuranceDetails.SchemaVer
            .Add(New SqlParameter("@DateBusinessWritten", SqlDbType.DateTime)).Value = drInsuranceDetails.DateBusinessWritten
            .Add(New SqlParameter("@Address1", SqlDbType.VarChar)).Value = drInsuranceDetails.Address1
            .Add(New SqlParameter("@Address2", SqlDbType.VarChar)).Value = drInsuranceDetails.Address2
            .Add(New SqlParameter("@Address3", SqlDbType.VarChar)).Value = drInsuranceDetails.Address3
            .Add(New SqlParameter("@Address4", SqlDbType.VarChar)).Value = drInsuranceDetails.Address4
            .Add(New SqlParameter("@PostCode", SqlDbType.VarChar)).Value = drInsuranceDetails.PostCode
            .Add(New SqlParameter("@BOA", SqlDbType.VarChar)).Value = drInsuranceDetails.BOA

            .Add(New SqlParameter("@InitCommission", SqlDbType.Decimal)).Value = drInsuranceDetails.InitCommission
            .Add(New SqlParameter("@ClientFee", SqlDbType.Decimal)).Value = drInsuranceDetails.ClientFee
            .Add(New SqlParameter("@PremAmt", SqlDbType.Decimal)).Value = drInsuranceDetails.PremAmt
            .Add(New SqlParameter("@PremFreq", SqlDbType.VarChar)).Value = drInsuranceDetails.PremFreq
            .Add(New SqlParameter("@Passporting", SqlDbType.VarChar)).Value = drInsuranceDetails.Passporting
            .Add(New SqlParameter("@ClientTitle1", SqlDbType.VarChar)).Value = drInsuranceDetails.ClientTitle1
            .Add(New SqlParameter("@ClientFirstName1", SqlDbType.VarChar)).Value = drInsuranceDetails.ClientFirstName1
            .Add(New SqlParameter("@ClientSurname1", SqlDbType.VarChar)).Value = drInsuranceDetails.ClientSurname1

            ' The null test comes before the typed ClientDOB1 getter, which cannot be read on a
            ' null column. The same applies to ClientDOB2 below.
            If Not drInsuranceDetails.IsClientDOB1Null Then
                .Add(New SqlParameter("@ClientDOB1", SqlDbType.DateTime)).Value = drInsuranceDetails.ClientDOB1
            Else
                .Add(New SqlParameter("@ClientDOB1", SqlDbType.DateTime)).Value = Nothing
            End If

            .Add(New SqlParameter("@ClientTitle2", SqlDbType.VarChar)).Value = drInsuranceDetails.ClientTitle2
            .Add(New SqlParameter("@ClientFirstName2", SqlDbType.VarChar)).Value = drInsuranceDetails.ClientFirstName2
            .Add(New SqlParameter("@ClientSurname2", SqlDbType.VarChar)).Value = drInsuranceDetails.ClientSurname2

            If Not drInsuranceDetails.IsClientDOB2Null Then
                .Add(New SqlParameter("@ClientDOB2", SqlDbType.DateTime)).Value = drInsuranceDetails.ClientDOB2
            Else
                .Add(New SqlParameter("@ClientDOB2", SqlDbType.DateTime)).Value = Nothing
            End If
            .Add(New SqlParameter("@Holder", SqlDbType.Int)).Value = drInsuranceDetails.Holder
        End With

    End Sub

    ''' <summary>
    ''' Same shape as MortgageDetails_Insert. One batch inserts into SesameInsuranceDetails and sets
    ''' the ClientProducts status to Submitted for the same ClientRef and ID.
    ''' </summary>
    Public Shared Function InsuranceDetails_Insert(ByVal drInsuranceDetails As InsuranceDetailsRow) As Boolean
        AssertDBSetting()
        Dim cmd As SqlCommand

        Dim sql As String = "Insert Into SesameInsuranceDetails " & _
        "(ClientRef,ID,InsurerID,GINetwork,ProductID,SchemaVer,DateBusinessWritten,Address1,Address2,Address3,Address4,PostCode,BOA,InitCommission,ClientFee,PremAmt," & _
        "PremFreq,Passporting,ClientTitle1,ClientFirstName1," & _
        "ClientSurname1,ClientDOB1,ClientTitle2,ClientFirstName2,ClientSurname2,ClientDOB2,Holder) " & _
        "Values(@ClientRef,@ID,@InsurerID,@GINetwork,@ProductID,@SchemaVer,@DateBusinessWritten,@Address1,@Address2,@Address3,@Address4,@PostCode,@BOA,@InitCommission,@ClientFee,@PremAmt," & _
        "@PremFreq,@Passporting,@ClientTitle1,@ClientFirstName1," & _
        "@ClientSurname1,@ClientDOB1,@ClientTitle2,@ClientFirstName2,@ClientSurname2,@ClientDOB2,@Holder) " & _
        "; Update ClientProducts Set CorporateSubmissionStatusCode=@SubmissionCode Where ClientRef=@ClientRef and ID=@ID"

        cmd = New SqlCommand(sql)

        ' Parameters are attached to cmd here, before the command is turned into text for RunSQL
        ' at the return.
        SetInsurancetailsParameters(drInsuranceDetails, cmd)

        Return DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

    End Function

    Public Shared Function InsuranceDetails_Update(ByVal drInsuranceDetails As InsuranceDetailsRow) As Boolean
        Throw New Exception("Not implemented")
    End Function

    ''' <summary>
    ''' Chooses the path by RowState: Detached and Added rows are inserted, and Modified rows go to
    ''' InsuranceDetails_Update. Deleted and Unchanged rows match no Case, so the function returns
    ''' the Boolean default False without touching the database.
    ''' </summary>
    Public Shared Function InsuranceDetails_Save(ByVal drInsuranceDetails As InsuranceDetailsRow) As Boolean
        Select Case drInsuranceDetails.RowState
            Case DataRowState.Detached, DataRowState.Added
                Return SesameData.InsuranceDetails_Insert(drInsuranceDetails)
            Case DataRowState.Modified
                Return SesameData.InsuranceDetails_Update(drInsuranceDetails)
        End Select
    End Function

    ''' <summary>
    ''' Same lookup as GetMortgageDetailsByClientProduct, run against SesameInsuranceDetails and
    ''' keyed by the product's ClientRef and ID.
    ''' </summary>
    Public Shared Function GetInsuranceDetailsByClientProduct(ByVal drProduct As crmDba.ClientDataSet.ClientProductsRow) As dsSesame.InsuranceDetailsRow
        AssertDBSetting()
        Dim cmd As SqlClient.SqlCommand
        Dim sql As String = "Select * From SesameInsuranceDetails Where ClientRef=@ClientRef " & _
                             "  And ID=@ID"


        cmd = New SqlClient.SqlCommand(sql)

        With cmd.Parameters
            .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = drProduct.ClientRef
            .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = drProduct.ID


        End With


        Dim ds As New dsSesame.InsuranceDetailsDataTable

        ' Tables(0) of the returned data set is merged into a typed table, so a matching row can
        ' be cast to InsuranceDetailsRow.
        ds.Merge(DataAccess.GetDataSet(DataAccess.SqlCommandTextWithValues(cmd), DBSetting).Tables(0))

        ' Only the first match is returned. With no rows, the function falls through and yields
        ' Nothing.
        If ds.Rows.Count > 0 Then
            Return CType(ds.Rows(0), dsSesame.InsuranceDetailsRow)
        End If

    End Function
#End Region

End Class
