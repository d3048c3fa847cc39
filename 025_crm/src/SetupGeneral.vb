Imports crmCommon.LeadtoolFunctions
Imports crmCommon.Resources
Imports crmCommon.Accounts.Enumerators
Imports crmCommon.Resources.Constants
Partial Public Class SetupGeneral
    Inherits BaseScreen

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Designer constructor. Extra setup belongs after InitializeComponent unless the controls need
    ''' it while they are being built.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' The dialog is created before InitializeComponent so that anything set up in that call
        ' which refers to dlgcolor finds an instance rather than Nothing. Moving this line after
        ' the call would break that.
        dlgcolor = New System.Windows.Forms.ColorDialog()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when this is called through Dispose, not from the
        ' finalizer, where they may already have been collected.
        If disposing Then
            ' components stays Nothing when the form holds no non-visual components, so this check
            ' avoids a null reference when the form closes.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always releases its own resources, whatever the
        ' value of disposing.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
