' Investment product panel that keeps the client product row given to LoadData and fills the
' product summary and fund list from it. SaveData writes the summary back to that same row, so
' LoadData must come first.
Option Explicit On
Option Strict On

Imports wRibbonButton
Imports crmDBA
Imports Infragistics.Win

Public Class InvestmentDetail
    Inherits System.Windows.Forms.UserControl

    Dim m_ProductRec As crmDBA.ClientDataSet.ClientProductsRow

    Public Sub New()
        MyBase.new()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Sub LoadData(ByRef productRec As crmDBA.ClientDataSet.ClientProductsRow)

        m_ProductRec = productRec

        InvSum.InsuranceNotTakenUpDateLabel.Visible = True
        InvSum.InsuranceNotTakenUpDateLookup.Visible = True

        LoadProductSummary(m_ProductRec, InvSum)
        Me.ClientFunds.LoadData(m_ProductRec)
    End Sub

    Public Sub SaveData()

        SaveProductSummary(m_ProductRec, InvSum)

    End Sub

End Class
