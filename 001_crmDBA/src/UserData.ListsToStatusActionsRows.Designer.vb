Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ListsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLists = CType(Me.Table,ListsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableLists.UIDColumn),String)
            End Get
            Set
                Me(Me.tableLists.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName() As String
            Get
                If Me.IsGroupNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.GroupNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.GroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemValue() As String
            Get
                If Me.IsItemValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.ItemValueColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.ItemValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLists.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'Lists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLists.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableLists.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'Lists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLists.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLists.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'Lists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLists.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableLists.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'Lists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLists.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Code() As String
            Get
                If Me.IsCodeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.CodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NearestTube() As String
            Get
                If Me.IsNearestTubeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.NearestTubeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.NearestTubeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactTel() As String
            Get
                If Me.IsContactTelNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.ContactTelColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.ContactTelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubGroupName() As String
            Get
                If Me.IsSubGroupNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.SubGroupNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.SubGroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                If Me.IsAddressNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.AddressColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplaySequence() As Long
            Get
                Try 
                    Return CType(Me(Me.tableLists.DisplaySequenceColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplaySequence' in table 'Lists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLists.DisplaySequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XmlData() As String
            Get
                Try 
                    Return CType(Me(Me.tableLists.XmlDataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XmlData' in table 'Lists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLists.XmlDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableLists.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'Lists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLists.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BranchCode() As String
            Get
                If Me.IsBranchCodeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLists.BranchCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLists.BranchCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            Return Me.IsNull(Me.tableLists.GroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            Me(Me.tableLists.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemValueNull() As Boolean
            Return Me.IsNull(Me.tableLists.ItemValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemValueNull()
            Me(Me.tableLists.ItemValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableLists.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableLists.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableLists.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableLists.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableLists.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableLists.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableLists.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableLists.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodeNull() As Boolean
            Return Me.IsNull(Me.tableLists.CodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodeNull()
            Me(Me.tableLists.CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNearestTubeNull() As Boolean
            Return Me.IsNull(Me.tableLists.NearestTubeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNearestTubeNull()
            Me(Me.tableLists.NearestTubeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactTelNull() As Boolean
            Return Me.IsNull(Me.tableLists.ContactTelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactTelNull()
            Me(Me.tableLists.ContactTelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubGroupNameNull() As Boolean
            Return Me.IsNull(Me.tableLists.SubGroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubGroupNameNull()
            Me(Me.tableLists.SubGroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableLists.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tableLists.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplaySequenceNull() As Boolean
            Return Me.IsNull(Me.tableLists.DisplaySequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplaySequenceNull()
            Me(Me.tableLists.DisplaySequenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXmlDataNull() As Boolean
            Return Me.IsNull(Me.tableLists.XmlDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXmlDataNull()
            Me(Me.tableLists.XmlDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableLists.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableLists.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBranchCodeNull() As Boolean
            Return Me.IsNull(Me.tableLists.BranchCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBranchCodeNull()
            Me(Me.tableLists.BranchCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As System.String
            
            If Not Me.IsItemValueNull Then
                Return ItemValue
            End If
            
            Return ""
        End Function
        
        Public Property XmlDataValue( ByVal NodeName as string ) as string
            
            Get
                
                dim lReturnValue as string = string.Empty
                If Not Me.IsXmlDataNull Then
                    Try
                        Dim aXmlDoc As New System.Xml.XmlDocument
                        aXmlDoc.XmlResolver = Nothing
                        aXmlDoc.LoadXml(Me.XmlData)
                        Dim aXmlNode As System.Xml.XmlNode = aXmlDoc.SelectSingleNode(XmlDataRootXmlNodeName & "/" & NodeName.ToLower)
                        If Not aXmlNode Is Nothing Then
                            lReturnValue = aXmlNode.InnerText
                        End If
                    Catch ex As Exception
                    End Try
                End If
                return lReturnValue
            End Get
            
            Set( value as String )
                
                Dim aXmlDOC As New System.Xml.XmlDocument
                aXmlDOC.XmlResolver = Nothing
                Dim aXmlNODE, aXMLParent As System.Xml.XmlNode
                If Me.IsXmlDataNull Then
                    aXmlDOC.AppendChild(aXmlDOC.CreateElement(XmlDataRootXmlNodeName))
                Else
                    Try
                        aXmlDOC.LoadXml(Me.XmlData)
                    Catch ex As Exception
                        aXmlDOC.AppendChild(aXmlDOC.CreateElement(XmlDataRootXmlNodeName))
                    End Try
                End If
                
                aXMLParent = aXmlDOC.SelectSingleNode(XmlDataRootXmlNodeName)
                aXmlNODE = aXmlDOC.SelectSingleNode(XmlDataRootXmlNodeName & "/" & NodeName.ToLower)
                If aXmlNODE Is Nothing Then
                    Dim sNodeNamePart as string = ""
                    Dim sRemainingNodeName as string = NodeName
                    Dim iPosition as integer = Instr( sRemainingNodeName, "/")
                    While iPosition > 0
                        sNodeNamePart = Left( sRemainingNodeName, iPosition - 1)
                        aXmlNODE = aXMLParent.SelectSingleNode(sNodeNamePart.ToLower)
                        If aXmlNODE Is nothing then
                            aXmlNODE = aXmlDOC.CreateElement(sNodeNamePart.ToLower)
                            aXmlParent.AppendChild(aXmlNODE)
                        End If
                        aXmlParent = aXmlNODE
                        sRemainingNodeName = Mid( sRemainingNodeName,iPosition + 1).ToLower
                        iPosition = Instr(sRemainingNodeName, "/")
                    End While
                    aXmlNODE = aXmlDOC.CreateElement(sRemainingNodeName.ToLower)
                    aXmlParent.AppendChild(aXmlNODE)
                End If
                
                aXmlNODE.InnerText = value
                Me.XmlData = aXmlDoc.OuterXml
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ValuationTypePropertiesRow
        Inherits Global.System.Data.DataRow
        
        Private tableValuationTypeProperties As ValuationTypePropertiesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableValuationTypeProperties = CType(Me.Table,ValuationTypePropertiesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableValuationTypeProperties.UIDColumn),String)
            End Get
            Set
                Me(Me.tableValuationTypeProperties.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PropertyValueFrom() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.PropertyValueFromColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PropertyValueFrom' in table 'ValuationTypeProperties' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.PropertyValueFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PropertyValueTo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.PropertyValueToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PropertyValueTo' in table 'ValuationTypeProperties' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.PropertyValueToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FeeType() As String
            Get
                If Me.IsFeeTypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableValuationTypeProperties.FeeTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableValuationTypeProperties.FeeTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.ClientFeeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientFee' in table 'ValuationTypeProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.ClientFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InstructionFee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.InstructionFeeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InstructionFee' in table 'ValuationTypeProperties' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.InstructionFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValuationType() As String
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.ValuationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValuationType' in table 'ValuationTypeProperties' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.ValuationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ValuationTypeProperties' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ValuationTypeProperties' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ValuationTypeProperties' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableValuationTypeProperties.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ValuationTypeProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValuationTypeProperties.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPropertyValueFromNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.PropertyValueFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPropertyValueFromNull()
            Me(Me.tableValuationTypeProperties.PropertyValueFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPropertyValueToNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.PropertyValueToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPropertyValueToNull()
            Me(Me.tableValuationTypeProperties.PropertyValueToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFeeTypeNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.FeeTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFeeTypeNull()
            Me(Me.tableValuationTypeProperties.FeeTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientFeeNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.ClientFeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClientFeeNull()
            Me(Me.tableValuationTypeProperties.ClientFeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInstructionFeeNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.InstructionFeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInstructionFeeNull()
            Me(Me.tableValuationTypeProperties.InstructionFeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValuationTypeNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.ValuationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValuationTypeNull()
            Me(Me.tableValuationTypeProperties.ValuationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableValuationTypeProperties.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableValuationTypeProperties.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableValuationTypeProperties.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableValuationTypeProperties.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableValuationTypeProperties.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class StatusActionsRow
        Inherits Global.System.Data.DataRow

        Private tableStatusActions As StatusActionsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStatusActions = CType(Me.Table, StatusActionsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableStatusActions.UIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableStatusActions.UIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ProductType() As String
            Get
                If Me.IsProductTypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableStatusActions.ProductTypeColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableStatusActions.ProductTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Status() As String
            Get
                If Me.IsStatusNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableStatusActions.StatusColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableStatusActions.StatusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ActionFor() As String
            Get
                Return CType(Me(Me.tableStatusActions.ActionForColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableStatusActions.ActionForColumn) = value
            End Set
        End Property

    End Class

End Class
