' Keeps one shared, lazily loaded dsCorporate cache of corporate providers, sourcing systems,
' sourcing-system-to-provider mappings and corporate products, and applies edits to both the SQL
' database and that cache. DBSetting must be assigned before the first read of DataSet. That read
' then either fills the tables from the database and saves them as Corporate.xml under the temp
' path, or, for an Access setting, reloads that saved XML instead. Each Save routes a row by its
' ID to a parameterised Insert or Update; once the database call succeeds, the row is copied into
' the cache and AcceptChanges is called, so the cache matches the database without a reload. The
' Exists checks, name lookups, client-product mapping and combo filling read only the cached
' tables.
Imports System.Data.SqlClient
Imports System.Security
Imports System.Collections.Generic

Public Class CorporateData

    ''' <summary>
    ''' Process-wide cache shared by every caller; it stays Nothing until DataSet is first read, and
    ''' the write methods below use it directly rather than through DataSet, so it must be loaded
    ''' first.
    ''' </summary>
    Private Shared mDS As crmDBA.dsCorporate = Nothing
    ''' <summary>
    ''' Records that the DBSetting setter has run, even if it was given Nothing; AssertDBSetting
    ''' checks this flag rather than the value itself.
    ''' </summary>
    Private Shared mDBSet As Boolean = False
    Private Shared mDBSetting As DataAccess.DBSetting = Nothing

    Private Sub New()
        ' constructor hidden to prevent instaniating
    End Sub

    ''' <summary>
    ''' Builds the cache on the first call only; later calls return the same instance, and changing
    ''' DBSetting afterwards does not reload it.
    ''' </summary>
    Public Shared ReadOnly Property DataSet() As dsCorporate
        Get
            If mDS Is Nothing Then
                AssertDBSetting()

                mDS = New dsCorporate

                ' Offline mode cannot query the database, so it relies on the XML snapshot that an
                ' earlier online load wrote to the same path.
                If DBSetting.isAccessDb Then
                    Try
                        mDS.ReadXml(DBSetting.TempFilePath & "Corporate.xml")
                    Catch ex As System.Exception
                        ' A missing or unreadable snapshot is reported to the user and swallowed,
                        ' leaving the tables empty rather than failing the caller.
                        DataAccess.MsgBox("Offline provider cache not available, please complete work online.", MsgBoxStyle.Information, "The Key")
                    End Try
                Else
                    ' These four fills run only here, so the online database is read once per
                    ' process.
                    CorporateProvider_Populate()
                    SourcingSystem_Populate()
                    SourcingSystemProvider_Populate()
                    CorporateProduct_Populate()
                    Try
                        ' Refreshes the offline snapshot after every online load; only a
                        ' SecurityException is ignored, so any other write error reaches the
                        ' caller.
                        mDS.WriteXml(DBSetting.TempFilePath & "Corporate.xml")
                    Catch ex As SecurityException
                    End Try
                End If
            End If

            Return mDS
        End Get
    End Property

    ''' <summary>
    ''' Guards every database routine and the first load, so a missing setting fails with a clear
    ''' message instead of a null reference deeper in DataAccess.
    ''' </summary>
    Private Shared Sub AssertDBSetting()

        If Not mDBSet Then
            Throw New Exception("DBSetting must be set before accessing SesameData.DataSet")
        End If

    End Sub

    ''' <summary>
    ''' Assigning any value, including Nothing, satisfies AssertDBSetting from then on.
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

#Region "COMMON CORPORATE FUNCTIONS"

    ''' <summary>
    ''' Clear before Merge so that rows deleted in the database do not survive in the cache.
    ''' </summary>
    Private Shared Sub CorporateProvider_Populate()

        AssertDBSetting()
        With mDS.CorporateProvider
            .Clear()
            ' Don't translate, master data only
            .Merge(DataAccess.GetDataSet("Select * From CorporateProvider", DBSetting, "").Tables(0))
        End With

    End Sub

    ''' <summary>
    ''' Returns True only when the database hands back a positive identity; otherwise the function
    ''' returns its default False and the cache is left untouched.
    ''' </summary>
    Private Shared Function CorporateProvider_Insert(ByVal drProvider As dsCorporate.CorporateProviderRow) As Boolean

        AssertDBSetting()

        ' Appending Select @@Identity makes the same batch return the new row's identity, which
        ' RunSQLScalar reads as the scalar result.
        Dim sSQL As String = "Insert Into CorporateProvider " & _
                          "(Code,Description,Lender,Packager,Insurer,GINetwork,Active) " & _
                          "Values(@Code,@Description,@Lender,@Packager,@Insurer,@GINetwork,@Active) ; Select @@Identity"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@Code", SqlDbType.NVarChar, 20)).Value = drProvider.Code
            .Add(New SqlParameter("@Description", SqlDbType.NVarChar, 64)).Value = drProvider.Description
            .Add(New SqlParameter("@Lender", SqlDbType.Bit)).Value = drProvider.Lender
            .Add(New SqlParameter("@Packager", SqlDbType.Bit)).Value = drProvider.Packager
            .Add(New SqlParameter("@Insurer", SqlDbType.Bit)).Value = drProvider.Insurer
            .Add(New SqlParameter("@GINetwork", SqlDbType.Bit)).Value = drProvider.GINetwork
            .Add(New SqlParameter("@Active", SqlDbType.Bit)).Value = drProvider.Active
        End With

        ' CInt turns the scalar identity into the row's new ID; a returned Nothing converts to 0
        ' and is treated as failure by the check below.
        Dim ReturnId As Integer = CInt(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting))

        If ReturnId > 0 Then
            With mDS.CorporateProvider
                ' The new ID is written back into the caller's row so that a later Save on the
                ' same row takes the Update path.
                drProvider.ID = ReturnId
                ' A row created with NewRow but never added is first attached to its own table so
                ' it can be imported and accepted.
                If drProvider.RowState = DataRowState.Detached Then
                    drProvider.Table.Rows.Add(drProvider)
                End If
                ' When the row belongs to another table, such as an editing copy, ImportRow copies
                ' it into the cache; a row already in the cache needs nothing further.
                If drProvider.Table IsNot mDS.CorporateProvider Then .ImportRow(drProvider)
                .AcceptChanges()
            End With
            Return True
        End If

    End Function

    ''' <summary>
    ''' Overwrites every column of the row matching ID, then refreshes the cache from the row's
    ''' table only if RunSQL reports success.
    ''' </summary>
    Private Shared Function CorporateProvider_Update(ByVal drProvider As dsCorporate.CorporateProviderRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Update CorporateProvider " & _
                 "Set Code=@Code   , Description=@Description   , Lender=@Lender   , " & _
                 "Packager=@Packager   , Insurer=@Insurer   , GINetwork=@GINetwork   , " & _
                 "Active=@Active " & _
                 "Where Id=@Id"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@Code", SqlDbType.NVarChar, 20)).Value = drProvider.Code
            .Add(New SqlParameter("@Description", SqlDbType.NVarChar, 64)).Value = drProvider.Description
            .Add(New SqlParameter("@Lender", SqlDbType.Bit)).Value = drProvider.Lender
            .Add(New SqlParameter("@Packager", SqlDbType.Bit)).Value = drProvider.Packager
            .Add(New SqlParameter("@Insurer", SqlDbType.Bit)).Value = drProvider.Insurer
            .Add(New SqlParameter("@GINetwork", SqlDbType.Bit)).Value = drProvider.GINetwork
            .Add(New SqlParameter("@Active", SqlDbType.Bit)).Value = drProvider.Active
            .Add(New SqlParameter("@Id", SqlDbType.Int)).Value = drProvider.ID
        End With

        Dim ReturnValue As Boolean = DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

        If ReturnValue Then
            With mDS.CorporateProvider
                If drProvider.RowState = DataRowState.Detached Then
                    drProvider.Table.Rows.Add(drProvider)
                End If
                ' Merging the row's whole table lets cached rows with the same primary key take
                ' the edited values; AcceptChanges then clears their modified state.
                .Merge(drProvider.Table)
                .AcceptChanges()
            End With
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' An ID above zero marks a row already stored, since database identities here are positive: an
    ''' ID of 12 updates row 12, while 0 or a negative placeholder inserts a new row.
    ''' </summary>
    Public Shared Function CorporateProvider_Save(ByVal drProvider As dsCorporate.CorporateProviderRow) As Boolean

        If drProvider.ID > 0 Then
            Return CorporateProvider_Update(drProvider)
        Else
            Return CorporateProvider_Insert(drProvider)
        End If

    End Function

    ''' <summary>
    ''' The database row goes first, and the cached row is removed only after RunSQL succeeds, so a
    ''' failed delete leaves the cache unchanged.
    ''' </summary>
    Public Shared Function CorporateProvider_Delete(ByVal drProvider As dsCorporate.CorporateProviderRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Delete CorporateProvider " & _
                "Where Id=@Id"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@Id", SqlDbType.Int)).Value = drProvider.ID
        End With

        Dim ReturnValue As Boolean = DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

        If ReturnValue Then
            With mDS.CorporateProvider
                ' Delete followed by AcceptChanges takes the row out of the cached table entirely
                ' rather than leaving it marked Deleted.
                .FindByID(drProvider.ID).Delete()
                .AcceptChanges()
            End With
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Counts the cached mappings that point at this provider, for example before deciding whether
    ''' it can be deleted.
    ''' </summary>
    Public Shared Function CorporateProvider_MappingCount(ByVal drProvider As dsCorporate.CorporateProviderRow) As Integer
        Return DataSet.SourcingSystemProvider.Select(String.Format("CorporateProviderID={0}", drProvider.ID)).Length
    End Function

    Public Shared Function CorporateProvider_Exists(ByVal drProvider As dsCorporate.CorporateProviderRow) As Boolean
        ' Excluding the row's own Id lets an edited row keep its code; quotes are doubled for the
        ' filter syntax, so O'Neil becomes O''Neil. A new row with ID 0 matches any row that has
        ' the same code.
        Return DataSet.CorporateProvider.Select(String.Format("Code='{0}' and Id<>{1}", drProvider.Code.Replace("'", "''"), drProvider.ID)).Length > 0
    End Function

    Private Shared Sub SourcingSystem_Populate()

        AssertDBSetting()
        With mDS.SourcingSystem
            .Clear()
            ' Don't translate, master data only
            .Merge(DataAccess.GetDataSet("Select * From SourcingSystem", DBSetting, "").Tables(0))
        End With

    End Sub

    ''' <summary>
    ''' A missing Id makes FindByID return Nothing and the Description access throw; that error, and
    ''' any failure to load DataSet, both yield "unknown".
    ''' </summary>
    Public Shared Function GetSourcingSystemNameFromId(ByVal Id As Integer) As String
        Try
            Return DataSet.SourcingSystem.FindByID(Id).Description
        Catch ex As Exception
            Return "unknown"
        End Try
    End Function

    Private Shared Sub SourcingSystemProvider_Populate()

        AssertDBSetting()
        With mDS.SourcingSystemProvider
            .Clear()
            ' Don't translate, master data only
            .Merge(DataAccess.GetDataSet("Select * From SourcingSystemProvider", DBSetting, "").Tables(0))
        End With

    End Sub

    ''' <summary>
    ''' Looks the code up in CorporateProvider, not in the mapping table; when nothing matches,
    ''' indexing the empty array throws and "unknown" is returned, and duplicate codes return the
    ''' first match.
    ''' </summary>
    Public Shared Function GetSourcingProviderNameFromCode(ByVal Code As String) As String
        Try
            Dim dr As dsCorporate.CorporateProviderRow = DataSet.CorporateProvider.Select(String.Format("Code='{0}'", Code.Replace("'", "''")))(0)
            Return dr.Description
        Catch ex As Exception
            Return "unknown"
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as CorporateProvider_Insert: the identity comes back from the same
    ''' batch, is stored on the row and is copied into the cached mapping table.
    ''' </summary>
    Private Shared Function SourcingSystemProvider_Insert(ByVal drSSProvider As dsCorporate.SourcingSystemProviderRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Insert Into SourcingSystemProvider " & _
                          "(CorporateProviderID,SourcingSystemID,SourcingProviderCode,SourcingProviderDescription) " & _
                          "Values(@CorporateProviderID,@SourcingSystemID,@SourcingProviderCode,@SourcingProviderDescription) ; Select @@Identity"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@CorporateProviderID", SqlDbType.Int)).Value = drSSProvider.CorporateProviderID
            .Add(New SqlParameter("@SourcingSystemID", SqlDbType.Int)).Value = drSSProvider.SourcingSystemID
            .Add(New SqlParameter("@SourcingProviderCode", SqlDbType.NVarChar, 20)).Value = drSSProvider.SourcingProviderCode
            .Add(New SqlParameter("@SourcingProviderDescription", SqlDbType.NVarChar, 64)).Value = drSSProvider.SourcingProviderDescription
        End With

        Dim ReturnId As Integer = CInt(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting))

        If ReturnId > 0 Then
            With mDS.SourcingSystemProvider
                drSSProvider.ID = ReturnId
                If drSSProvider.RowState = DataRowState.Detached Then
                    drSSProvider.Table.Rows.Add(drSSProvider)
                End If
                If drSSProvider.Table IsNot mDS.SourcingSystemProvider Then .ImportRow(drSSProvider)
                .AcceptChanges()
            End With
            Return True
        End If

    End Function

    ''' <summary>
    ''' Removes one mapping from the database and then from the cache; the corporate provider it
    ''' pointed to is not affected.
    ''' </summary>
    Public Shared Function SourcingSystemProvider_Delete(ByVal drSSProvider As dsCorporate.SourcingSystemProviderRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Delete SourcingSystemProvider " & _
                "Where Id=@Id"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@Id", SqlDbType.Int)).Value = drSSProvider.ID
        End With

        Dim ReturnValue As Boolean = DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

        If ReturnValue Then
            With mDS.SourcingSystemProvider
                .FindByID(drSSProvider.ID).Delete()
                .AcceptChanges()
            End With
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' All four mapping columns are rewritten, so a mapping can be moved to another system or
    ''' corporate provider by changing the row and saving it.
    ''' </summary>
    Private Shared Function SourcingSystemProvider_Update(ByVal drSSProvider As dsCorporate.SourcingSystemProviderRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Update SourcingSystemProvider " & _
                 "Set CorporateProviderID=@CorporateProviderID   , SourcingSystemID=@SourcingSystemID   , " & _
                 "SourcingProviderCode=@SourcingProviderCode   , SourcingProviderDescription=@SourcingProviderDescription " & _
                 "Where Id=@Id"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@CorporateProviderID", SqlDbType.Int)).Value = drSSProvider.CorporateProviderID
            .Add(New SqlParameter("@SourcingSystemID", SqlDbType.Int)).Value = drSSProvider.SourcingSystemID
            .Add(New SqlParameter("@SourcingProviderCode", SqlDbType.NVarChar, 20)).Value = drSSProvider.SourcingProviderCode
            .Add(New SqlParameter("@SourcingProviderDescription", SqlDbType.NVarChar, 64)).Value = drSSProvider.SourcingProviderDescription
            .Add(New SqlParameter("@Id", SqlDbType.Int)).Value = drSSProvider.ID
        End With

        Dim ReturnValue As Boolean = DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

        If ReturnValue Then
            With mDS.SourcingSystemProvider
                If drSSProvider.RowState = DataRowState.Detached Then
                    drSSProvider.Table.Rows.Add(drSSProvider)
                End If
                .Merge(drSSProvider.Table)
                .AcceptChanges()
            End With
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Routes by ID in the same way as CorporateProvider_Save: a positive ID updates, anything else
    ''' inserts.
    ''' </summary>
    Public Shared Function SourcingSystemProvider_Save(ByVal drSSProvider As dsCorporate.SourcingSystemProviderRow) As Boolean

        If drSSProvider.ID > 0 Then
            Return SourcingSystemProvider_Update(drSSProvider)
        Else
            Return SourcingSystemProvider_Insert(drSSProvider)
        End If

    End Function

    Public Shared Function SourcingSystemProvider_Exists(ByVal drSSProvider As dsCorporate.SourcingSystemProviderRow) As Boolean
        ' A sourcing provider code must be unique only within its sourcing system, so the same
        ' code under two systems is allowed; the row's own Id is excluded as in
        ' CorporateProvider_Exists.
        Return DataSet.SourcingSystemProvider.Select(String.Format("SourcingProviderCode='{0}' and SourcingSystemID={1} and Id<>{2}", drSSProvider.SourcingProviderCode.Replace("'", "''"), drSSProvider.SourcingSystemID, drSSProvider.ID)).Length > 0
    End Function

#End Region

    ''' <summary>
    ''' Same clear-then-merge reload as the provider tables, so database deletions are reflected in
    ''' the cache.
    ''' </summary>
    Private Shared Sub CorporateProduct_Populate()

        AssertDBSetting()
        With mDS.CorporateProduct
            .Clear()
            ' Don't translate, master data only
            .Merge(DataAccess.GetDataSet("Select * From CorporateProduct", DBSetting, "").Tables(0))
        End With

    End Sub

    ''' <summary>
    ''' Product counterpart of CorporateProvider_Insert, with GIProduct, RepaymentType and Active
    ''' sent as bits; the result is False unless a positive identity is returned.
    ''' </summary>
    Private Shared Function CorporateProduct_Insert(ByVal drProduct As dsCorporate.CorporateProductRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Insert Into CorporateProduct " & _
                          "(Code,Description,GIProduct,RepaymentType,Active) " & _
                          "Values(@Code,@Description,@GIProduct,@RepaymentType,@Active) ; Select @@Identity"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@Code", SqlDbType.NVarChar, 20)).Value = drProduct.Code
            .Add(New SqlParameter("@Description", SqlDbType.NVarChar, 64)).Value = drProduct.Description
            .Add(New SqlParameter("@GIProduct", SqlDbType.Bit)).Value = drProduct.GIProduct
            .Add(New SqlParameter("@RepaymentType", SqlDbType.Bit)).Value = drProduct.RepaymentType
            .Add(New SqlParameter("@Active", SqlDbType.Bit)).Value = drProduct.Active
        End With

        Dim ReturnId As Integer = CInt(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting))

        If ReturnId > 0 Then
            With mDS.CorporateProduct
                drProduct.ID = ReturnId
                If drProduct.RowState = DataRowState.Detached Then
                    drProduct.Table.Rows.Add(drProduct)
                End If
                If drProduct.Table IsNot mDS.CorporateProduct Then .ImportRow(drProduct)
                .AcceptChanges()
            End With
            Return True
        End If

    End Function

    ''' <summary>
    ''' Rewrites every product column for the matching ID and merges the row's table into the cache
    ''' on success.
    ''' </summary>
    Private Shared Function CorporateProduct_Update(ByVal drProduct As dsCorporate.CorporateProductRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Update CorporateProduct " & _
                 "Set Code=@Code   , Description=@Description   , GIProduct=@GIProduct   , RepaymentType=@RepaymentType   , " & _
                 "Active=@Active " & _
                 "Where Id=@Id"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@Code", SqlDbType.NVarChar, 20)).Value = drProduct.Code
            .Add(New SqlParameter("@Description", SqlDbType.NVarChar, 64)).Value = drProduct.Description
            .Add(New SqlParameter("@GIProduct", SqlDbType.Bit)).Value = drProduct.GIProduct
            .Add(New SqlParameter("@RepaymentType", SqlDbType.Bit)).Value = drProduct.RepaymentType
            .Add(New SqlParameter("@Active", SqlDbType.Bit)).Value = drProduct.Active
            .Add(New SqlParameter("@Id", SqlDbType.Int)).Value = drProduct.ID
        End With

        Dim ReturnValue As Boolean = DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

        If ReturnValue Then
            With mDS.CorporateProduct
                If drProduct.RowState = DataRowState.Detached Then
                    drProduct.Table.Rows.Add(drProduct)
                End If
                .Merge(drProduct.Table)
                .AcceptChanges()
            End With
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' A positive ID means the product is already stored and is updated; otherwise it is inserted
    ''' and receives its identity.
    ''' </summary>
    Public Shared Function CorporateProduct_Save(ByVal drProduct As dsCorporate.CorporateProductRow) As Boolean

        If drProduct.ID > 0 Then
            Return CorporateProduct_Update(drProduct)
        Else
            Return CorporateProduct_Insert(drProduct)
        End If

    End Function

    ''' <summary>
    ''' Deletes from the database first and from the cache only on success, removing the cached row
    ''' outright.
    ''' </summary>
    Public Shared Function CorporateProduct_Delete(ByVal drProduct As dsCorporate.CorporateProductRow) As Boolean

        AssertDBSetting()

        Dim sSQL As String = "Delete CorporateProduct " & _
                "Where Id=@Id"

        Dim cmd As New SqlCommand(sSQL)
        With cmd.Parameters
            .Add(New SqlParameter("@Id", SqlDbType.Int)).Value = drProduct.ID
        End With

        Dim ReturnValue As Boolean = DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(cmd), mDBSetting)

        If ReturnValue Then
            With mDS.CorporateProduct
                .FindByID(drProduct.ID).Delete()
                .AcceptChanges()
            End With
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Checks product-code uniqueness in the cache while ignoring the row itself, with quotes
    ''' doubled as in the provider check.
    ''' </summary>
    Public Shared Function CorporateProduct_Exists(ByVal drProduct As dsCorporate.CorporateProductRow) As Boolean
        Return DataSet.CorporateProduct.Select(String.Format("Code='{0}' and Id<>{1}", drProduct.Code.Replace("'", "''"), drProduct.ID)).Length > 0
    End Function

    ''' <summary>
    ''' Resolves a client product in two stages and returns Nothing when neither stage gives a
    ''' usable provider. The first stage is an exact mapping on sourcing system and provider code.
    ''' The second is a match on description.
    ''' </summary>
    Public Shared Function MapSourcingSystemProviderToCorporateProvider(ByVal drClientProduct As ClientDataSet.ClientProductsRow, Optional ByVal ActiveOnly As Boolean = True) As dsCorporate.CorporateProviderRow
        ' A null SourcingSystemID falls back to 0, so only mappings stored with system 0 can match
        ' in the first stage.
        Dim SourcingSystemId As Integer = 0
        If Not drClientProduct.IsSourcingSystemIDNull Then SourcingSystemId = drClientProduct.SourcingSystemID

        ' See if we can lock down on the SourcingSystem AND the SourcingProviderCode
        Dim drSSProviders() As dsCorporate.SourcingSystemProviderRow = _
            CType(DataSet.SourcingSystemProvider.Select( _
            String.Format("SourcingSystemID={0} and SourcingProviderCode='{1}'", SourcingSystemId, drClientProduct.ProviderId.Replace("'", "''"))), dsCorporate.SourcingSystemProviderRow())

        ' Only the first matching mapping is used; if its provider is inactive and ActiveOnly is
        ' True, the search goes on to the description match instead of returning.
        If drSSProviders.Length > 0 Then
            Dim drCorpProvider As dsCorporate.CorporateProviderRow = DataSet.CorporateProvider.FindByID(drSSProviders(0).CorporateProviderID)
            ' Make sure it isn't an inactive provider
            If drCorpProvider.Active Or Not ActiveOnly Then
                Return drCorpProvider

            End If
        End If

        ' If we couldn't find a match then let's look ONLY at the Description fields
        Dim drCorpProviders() As dsCorporate.CorporateProviderRow = _
            CType(DataSet.CorporateProvider.Select( _
            String.Format("Description='{0}'", drClientProduct.Provider.Replace("'", "''"))), dsCorporate.CorporateProviderRow())

        ' Will only return 1 matching record
        If drCorpProviders.Length = 1 Then
            ' Make sure it isn't an inactive provider
            If drCorpProviders(0).Active Or Not ActiveOnly Then
                ' Reached only when exactly one provider has that description: two providers both
                ' named "X Bank" give Nothing, just as no match does.
                Return drCorpProviders(0)
            End If
        End If

        ' If we didn't find it then we'll gotta get it from the user
        Return Nothing

    End Function

    ''' <summary>
    ''' Populates combo list with Providers, selecting existing entry
    ''' </summary>
    ''' <param name="comboListControl">The List control to bind</param>
    ''' <param name="ProviderName">The name of the Provider used to populate the combo and may be inactive (selected DO display inactives)</param>
    ''' <param name="mode">The type of Provider to list; only active ones are listed</param>
    ''' <remarks></remarks>
    Public Shared Sub FillActiveProviders(ByVal comboListControl As Object, ByVal ProviderName As String, ByVal mode As ProviderType)
        ' comboListControl is late bound, so any object exposing Items.Add and Text works; items
        ' are appended to whatever the control already holds.
        For Each drProvider As dsCorporate.CorporateProviderRow In DataSet.CorporateProvider.Rows()
            ' And binds tighter than Or, so this reads as (Mortgage and Lender) or (Insurance and
            ' Insurer); a provider flagged as both appears under either mode.
            If mode = ProviderType.Mortgage And drProvider.Lender Or mode = ProviderType.Insurance And drProvider.Insurer Then
                If drProvider.Active Then
                    comboListControl.Items.Add(drProvider.Description)
                ElseIf ProviderName = drProvider.Description Then
                    comboListControl.Items.Add(drProvider.Description)
                End If
            End If
        Next
        ' Setting Text afterwards shows ProviderName even when no list item matches it.
        comboListControl.Text = ProviderName
    End Sub

    ''' <summary>
    ''' Populates combo list with Providers (both inactive and active ), selecting existing entry
    ''' </summary>
    ''' <param name="comboListControl">The List control to bind</param>
    ''' <param name="ProviderName">The name of the Provider used to populate the combo</param>
    ''' <param name="mode">The type of Provider to list</param>
    ''' <remarks></remarks>
    Public Shared Sub FillProvider(ByVal comboListControl As Object, ByVal ProviderName As String, ByVal mode As ProviderType)
        ' Same type filter as FillActiveProviders but without the Active check, so inactive
        ' providers of the chosen type are always listed.
        For Each drProvider As dsCorporate.CorporateProviderRow In DataSet.CorporateProvider.Rows()
            If mode = ProviderType.Mortgage And drProvider.Lender Or mode = ProviderType.Insurance And drProvider.Insurer Then
                comboListControl.Items.Add(drProvider.Description)
            End If
        Next
        comboListControl.Text = ProviderName
    End Sub

End Class
