Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InsuranceDetailsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event InsuranceDetailsRowChanging As InsuranceDetailsRowChangeEventHandler
        
        Public Event InsuranceDetailsRowChanged As InsuranceDetailsRowChangeEventHandler
        
        Public Event InsuranceDetailsRowDeleting As InsuranceDetailsRowChangeEventHandler
        
        Public Event InsuranceDetailsRowDeleted As InsuranceDetailsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_PostCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_PostCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberOfBedroomsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfBedrooms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property YearHouseBuiltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYearHouseBuilt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Property_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProperty_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Accepted_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccepted_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property isPremium_GuaranteedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisPremium_Guaranteed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasWaiverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasWaiver
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasTerminal_Illness_BenefitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasTerminal_Illness_Benefit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Level_Of_IncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLevel_Of_Income
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Payable_ForColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayable_For
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Benefit_BasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefit_Basis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Benefit_Increase_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefit_Increase_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Deferred_PeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeferred_Period
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasGuaranteed_MinimumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasGuaranteed_Minimum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Country_Advice_Given_InColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry_Advice_Given_In
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CISumAssuredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCISumAssured
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As InsuranceDetailsRow
            Get
                Return CType(Me.Rows(index),InsuranceDetailsRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInsuranceDetailsRow(ByVal row As InsuranceDetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInsuranceDetailsRow( _
                    ByVal ClientRef As String,  _
                    ByVal ID As String,  _
                    ByVal Payable_First_Second_Death As String,  _
                    ByVal Term As Single,  _
                    ByVal SumAssured As Integer,  _
                    ByVal BuildingsCover As Boolean,  _
                    ByVal BuildingsRebuildCost As Integer,  _
                    ByVal BuildingsAcD As Boolean,  _
                    ByVal ContentsCover As Boolean,  _
                    ByVal ContentsValue As Integer,  _
                    ByVal ContentsAcD As Boolean,  _
                    ByVal UID As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Address_Line1 As String,  _
                    ByVal Address_Line2 As String,  _
                    ByVal Address_Line3 As String,  _
                    ByVal Address_Line4 As String,  _
                    ByVal Address_PostCode As String,  _
                    ByVal NumberOfBedrooms As Integer,  _
                    ByVal YearHouseBuilt As Integer,  _
                    ByVal Property_Type As String,  _
                    ByVal Accepted_Date As Date,  _
                    ByVal isPremium_Guaranteed As Boolean,  _
                    ByVal hasWaiver As Boolean,  _
                    ByVal hasTerminal_Illness_Benefit As Boolean,  _
                    ByVal Level_Of_Income As Decimal,  _
                    ByVal Payable_For As String,  _
                    ByVal Benefit_Basis As String,  _
                    ByVal Benefit_Increase_Value As String,  _
                    ByVal Deferred_Period As String,  _
                    ByVal hasGuaranteed_Minimum As Boolean,  _
                    ByVal Country_Advice_Given_In As String,  _
                    ByVal CISumAssured As Integer) As InsuranceDetailsRow
            Dim rowInsuranceDetailsRow As InsuranceDetailsRow = CType(Me.NewRow,InsuranceDetailsRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, ID, Payable_First_Second_Death, Term, SumAssured, BuildingsCover, BuildingsRebuildCost, BuildingsAcD, ContentsCover, ContentsValue, ContentsAcD, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Address_Line1, Address_Line2, Address_Line3, Address_Line4, Address_PostCode, NumberOfBedrooms, YearHouseBuilt, Property_Type, Accepted_Date, isPremium_Guaranteed, hasWaiver, hasTerminal_Illness_Benefit, Level_Of_Income, Payable_For, Benefit_Basis, Benefit_Increase_Value, Deferred_Period, hasGuaranteed_Minimum, Country_Advice_Given_In, CISumAssured}
            rowInsuranceDetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInsuranceDetailsRow)
            Return rowInsuranceDetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefID(ByVal ClientRef As String, ByVal ID As String) As InsuranceDetailsRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, ID}),InsuranceDetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InsuranceDetailsDataTable = CType(MyBase.Clone,InsuranceDetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InsuranceDetailsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnID = MyBase.Columns("ID")
            Me.columnPayable_First_Second_Death = MyBase.Columns("Payable_First_Second_Death")
            Me.columnTerm = MyBase.Columns("Term")
            Me.columnSumAssured = MyBase.Columns("SumAssured")
            Me.columnBuildingsCover = MyBase.Columns("BuildingsCover")
            Me.columnBuildingsRebuildCost = MyBase.Columns("BuildingsRebuildCost")
            Me.columnBuildingsAcD = MyBase.Columns("BuildingsAcD")
            Me.columnContentsCover = MyBase.Columns("ContentsCover")
            Me.columnContentsValue = MyBase.Columns("ContentsValue")
            Me.columnContentsAcD = MyBase.Columns("ContentsAcD")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnAddress_Line1 = MyBase.Columns("Address_Line1")
            Me.columnAddress_Line2 = MyBase.Columns("Address_Line2")
            Me.columnAddress_Line3 = MyBase.Columns("Address_Line3")
            Me.columnAddress_Line4 = MyBase.Columns("Address_Line4")
            Me.columnAddress_PostCode = MyBase.Columns("Address_PostCode")
            Me.columnNumberOfBedrooms = MyBase.Columns("NumberOfBedrooms")
            Me.columnYearHouseBuilt = MyBase.Columns("YearHouseBuilt")
            Me.columnProperty_Type = MyBase.Columns("Property_Type")
            Me.columnAccepted_Date = MyBase.Columns("Accepted_Date")
            Me.columnisPremium_Guaranteed = MyBase.Columns("isPremium_Guaranteed")
            Me.columnhasWaiver = MyBase.Columns("hasWaiver")
            Me.columnhasTerminal_Illness_Benefit = MyBase.Columns("hasTerminal_Illness_Benefit")
            Me.columnLevel_Of_Income = MyBase.Columns("Level_Of_Income")
            Me.columnPayable_For = MyBase.Columns("Payable_For")
            Me.columnBenefit_Basis = MyBase.Columns("Benefit_Basis")
            Me.columnBenefit_Increase_Value = MyBase.Columns("Benefit_Increase_Value")
            Me.columnDeferred_Period = MyBase.Columns("Deferred_Period")
            Me.columnhasGuaranteed_Minimum = MyBase.Columns("hasGuaranteed_Minimum")
            Me.columnCountry_Advice_Given_In = MyBase.Columns("Country_Advice_Given_In")
            Me.columnCISumAssured = MyBase.Columns("CISumAssured")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnPayable_First_Second_Death = New Global.System.Data.DataColumn("Payable_First_Second_Death", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayable_First_Second_Death)
            Me.columnTerm = New Global.System.Data.DataColumn("Term", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerm)
            Me.columnSumAssured = New Global.System.Data.DataColumn("SumAssured", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSumAssured)
            Me.columnBuildingsCover = New Global.System.Data.DataColumn("BuildingsCover", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuildingsCover)
            Me.columnBuildingsRebuildCost = New Global.System.Data.DataColumn("BuildingsRebuildCost", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuildingsRebuildCost)
            Me.columnBuildingsAcD = New Global.System.Data.DataColumn("BuildingsAcD", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuildingsAcD)
            Me.columnContentsCover = New Global.System.Data.DataColumn("ContentsCover", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentsCover)
            Me.columnContentsValue = New Global.System.Data.DataColumn("ContentsValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentsValue)
            Me.columnContentsAcD = New Global.System.Data.DataColumn("ContentsAcD", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentsAcD)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnAddress_Line1 = New Global.System.Data.DataColumn("Address_Line1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line1)
            Me.columnAddress_Line2 = New Global.System.Data.DataColumn("Address_Line2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line2)
            Me.columnAddress_Line3 = New Global.System.Data.DataColumn("Address_Line3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line3)
            Me.columnAddress_Line4 = New Global.System.Data.DataColumn("Address_Line4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line4)
            Me.columnAddress_PostCode = New Global.System.Data.DataColumn("Address_PostCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_PostCode)
            Me.columnNumberOfBedrooms = New Global.System.Data.DataColumn("NumberOfBedrooms", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfBedrooms)
            Me.columnYearHouseBuilt = New Global.System.Data.DataColumn("YearHouseBuilt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYearHouseBuilt)
            Me.columnProperty_Type = New Global.System.Data.DataColumn("Property_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProperty_Type)
            Me.columnAccepted_Date = New Global.System.Data.DataColumn("Accepted_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccepted_Date)
            Me.columnisPremium_Guaranteed = New Global.System.Data.DataColumn("isPremium_Guaranteed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisPremium_Guaranteed)
            Me.columnhasWaiver = New Global.System.Data.DataColumn("hasWaiver", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasWaiver)
            Me.columnhasTerminal_Illness_Benefit = New Global.System.Data.DataColumn("hasTerminal_Illness_Benefit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasTerminal_Illness_Benefit)
            Me.columnLevel_Of_Income = New Global.System.Data.DataColumn("Level_Of_Income", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLevel_Of_Income)
            Me.columnPayable_For = New Global.System.Data.DataColumn("Payable_For", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayable_For)
            Me.columnBenefit_Basis = New Global.System.Data.DataColumn("Benefit_Basis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefit_Basis)
            Me.columnBenefit_Increase_Value = New Global.System.Data.DataColumn("Benefit_Increase_Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefit_Increase_Value)
            Me.columnDeferred_Period = New Global.System.Data.DataColumn("Deferred_Period", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeferred_Period)
            Me.columnhasGuaranteed_Minimum = New Global.System.Data.DataColumn("hasGuaranteed_Minimum", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasGuaranteed_Minimum)
            Me.columnCountry_Advice_Given_In = New Global.System.Data.DataColumn("Country_Advice_Given_In", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry_Advice_Given_In)
            Me.columnCISumAssured = New Global.System.Data.DataColumn("CISumAssured", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCISumAssured)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey8", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnID.AllowDBNull = false
            Me.columnLevel_Of_Income.DefaultValue = CType(0,Decimal)
            Me.columnPayable_For.MaxLength = 32
            Me.columnBenefit_Basis.MaxLength = 16
            Me.columnBenefit_Increase_Value.MaxLength = 32
            Me.columnDeferred_Period.MaxLength = 32
            Me.columnCountry_Advice_Given_In.DefaultValue = CType("",String)
            Me.columnCountry_Advice_Given_In.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInsuranceDetailsRow() As InsuranceDetailsRow
            Return CType(Me.NewRow,InsuranceDetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InsuranceDetailsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InsuranceDetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InsuranceDetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent InsuranceDetailsRowChanged(Me, New InsuranceDetailsRowChangeEvent(CType(e.Row,InsuranceDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InsuranceDetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent InsuranceDetailsRowChanging(Me, New InsuranceDetailsRowChangeEvent(CType(e.Row,InsuranceDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InsuranceDetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent InsuranceDetailsRowDeleted(Me, New InsuranceDetailsRowChangeEvent(CType(e.Row,InsuranceDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InsuranceDetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent InsuranceDetailsRowDeleting(Me, New InsuranceDetailsRowChangeEvent(CType(e.Row,InsuranceDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInsuranceDetailsRow(ByVal row As InsuranceDetailsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As ClientDataSet = New ClientDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "InsuranceDetailsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CommissionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnProductID As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnProvider As Global.System.Data.DataColumn
        
        Private columnBasis As Global.System.Data.DataColumn
        
        Private columnProcess_Splits As Global.System.Data.DataColumn
        
        Private columnDue_Date As Global.System.Data.DataColumn
        
        Private columnDue_Amount As Global.System.Data.DataColumn
        
        Private columnPaid_Date As Global.System.Data.DataColumn
        
        Private columnPaid_Amount As Global.System.Data.DataColumn
        
        Private columnRenewal_Regular As Global.System.Data.DataColumn
        
        Private columnFrequency As Global.System.Data.DataColumn
        
        Private columnEarnings_Period As Global.System.Data.DataColumn
        
        Private columnEnd_Date As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnPaid_Method As Global.System.Data.DataColumn
        
        Private columnCommission_Reason As Global.System.Data.DataColumn
        
        Private columnGross_Amount As Global.System.Data.DataColumn
        
        Private columnOriginal_Gross_Amount As Global.System.Data.DataColumn
        
        Private columnOriginal_Due_Amount As Global.System.Data.DataColumn
        
        Private columnNet_Amount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Commissions"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProviderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvider
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBasis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Process_SplitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProcess_Splits
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Due_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDue_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Due_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDue_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Paid_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaid_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Paid_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaid_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Renewal_RegularColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenewal_Regular
            End Get
        End Property
        
    End Class
    
End Class
