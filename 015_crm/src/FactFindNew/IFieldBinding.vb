' Links one fact-find field to its value: BindField takes the field, applicant number, value and
' value Type, and FieldChange reports the same data with applicant before field.
Imports crmDBA

Namespace FactFindNew

    Public Interface IFieldBinding

        Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As Type)
        Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As Type)

    End Interface

End Namespace
