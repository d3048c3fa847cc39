''' <summary>
''' Exposes the valuation form's input controls as typed values so callers can load and read a
''' range, fee type and two fees without touching the controls. Each numeric getter parses the
''' control's current text with TryParse and returns 0 when the text does not parse; "12.5" in an
''' Integer field, for example, also yields 0. Setters write value.ToString() back into the text
''' box. FeeType reads and sets the combo box's selected item as a string.
''' </summary>
Public Class ValuationTypeProperties

    Public Property PropertyValueFrom() As Integer
        Get
            Dim i As Integer
            Integer.TryParse(PropertyValueFromTextBox.Text, i)
            Return i
        End Get
        Set(ByVal value As Integer)
            PropertyValueFromTextBox.Text = value.ToString()
        End Set
    End Property

    Public Property PropertyValueTo() As Integer
        Get
            Dim i As Integer
            Integer.TryParse(PropertyValueToTextBox.Text, i)
            Return i
        End Get
        Set(ByVal value As Integer)
            PropertyValueToTextBox.Text = value.ToString()
        End Set
    End Property

    Public Property FeeType() As String
        Get
            Return CStr(FeeTypeComboBox.SelectedItem)
        End Get
        Set(ByVal value As String)
            FeeTypeComboBox.SelectedItem = value
        End Set
    End Property

    Public Property ClientFee() As Single
        Get
            Dim i As Single
            Single.TryParse(ClientFeeTextBox.Text, i)
            Return i
        End Get
        Set(ByVal value As Single)
            ClientFeeTextBox.Text = value.ToString()
        End Set
    End Property

    Public Property InstructionFee() As Single
        Get
            Dim i As Single
            Single.TryParse(InstructionFeeTextBox.Text, i)
            Return i
        End Get
        Set(ByVal value As Single)
            InstructionFeeTextBox.Text = value.ToString()
        End Set
    End Property
End Class
