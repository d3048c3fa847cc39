''' <summary>
''' A valuation instruction as stored and sent through VEx, with what the program adds to it: the
''' fee it calculated and the ground rent entered. Version names the layout of the stored XML.
''' </summary>
<Serializable()> _
Public Class KeyValuationInstructionWizardData
    Public Version As String = "1"
    Public Instruction As crmDBA.VEx.Instruction
    Public CalculatedValuationFee As Double
    Public GroundRent As Nullable(Of Double)

    ''' <summary>
    ''' For the XML serializer.
    ''' </summary>
    Public Sub New()
        Me.New(New crmDBA.VEx.Instruction)
    End Sub

    Public Sub New(ByVal Instruction As crmDBA.VEx.Instruction)
        Me.Instruction = Instruction
    End Sub
End Class
