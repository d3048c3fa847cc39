' A user control that shows a client's buildings and contents insurance fact-find on two tab
' pages. ShowBuildings and ShowContents add or remove each page and then enable or disable its
' controls. A page's controls are enabled only when none of these hold: the control's own ReadOnly
' flag, the client's ClientReadOnly flag, or the client's IsCurrentSaleReadOnly result. ClientData
' should be set before Load and before the Show calls, because both skip their work while it is
' Nothing. Changing tabs or changing the buildings excess option raises FactFindControlValidating
' so the host can revalidate.
Namespace FactFindNew.Insurance.Sesame
Public Class BuildingsContents

#Region "Locals"

    ''' <summary>
    ''' Raised on every tab change and on every change of the buildings excess option.
    ''' </summary>
    Public Event FactFindControlValidating()
    Private m_ClientData As crmDBA.Client

    ''' <summary>
    ''' Read at Load and in each EnableDisableControls call, so a later change only takes effect on
    ''' the next such call.
    ''' </summary>
    Private _ShowIntegrationButtons As Boolean = True

#End Region

#Region "Properties"

    Public Property ClientData() As crmDBA.Client
        Get
            Return m_ClientData
        End Get
        Set(ByVal value As crmDBA.Client)
            m_ClientData = value
        End Set
    End Property

    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal value As Boolean)
            _ShowIntegrationButtons = value
        End Set
    End Property

#End Region

#Region "Constructor"

    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "Methods"

    Public Sub ShowBuildings(ByVal pblnShow As Boolean)

        If pblnShow = True Then
            ' IndexOf gives -1 when the page is absent, so this check keeps the page from being
            ' added twice.
            If Me.TabControl1.TabPages.IndexOf(Me.TabBuild) = -1 Then
                Me.TabControl1.TabPages.Add(Me.TabBuild)
            End If
        Else
            If Me.TabControl1.TabPages.IndexOf(Me.TabBuild) <> -1 Then
                Me.TabControl1.TabPages.Remove(Me.TabBuild)
            End If
        End If

        ' Also runs when hiding, so a removed page's controls end up disabled.
        EnableDisableControls(Me.TabBuild.Controls, pblnShow)
    End Sub


    Public Sub ShowContents(ByVal pblnShow As Boolean)
        If pblnShow = True Then
            If Me.TabControl1.TabPages.IndexOf(Me.TabContents) = -1 Then
                Me.TabControl1.TabPages.Add(Me.TabContents)
            End If
        Else
            If Me.TabControl1.TabPages.IndexOf(Me.TabContents) <> -1 Then
                Me.TabControl1.TabPages.Remove(Me.TabContents)
            End If
        End If

        EnableDisableControls(Me.TabContents.Controls, pblnShow)
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' When ClientData is Nothing, this returns and leaves the controls as they are. A false
    ''' bEnabled always disables; a true one enables only if no read-only flag is set. For example,
    ''' with ReadOnly False and ClientReadOnly True, bReadOnly is True and every control in the
    ''' collection is disabled.
    ''' </summary>
    Private Sub EnableDisableControls(ByRef oControls As Windows.Forms.Control.ControlCollection, ByVal bEnabled As Boolean)
        If m_ClientData Is Nothing Then
            Exit Sub
        End If

        Dim bReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        If bEnabled = True Then
            bEnabled = Not bReadOnly
        End If


        Dim oControl As Windows.Forms.Control
        ' Only the direct children in the collection are set; nested controls are reached only
        ' through their container's Enabled state.
        For Each oControl In oControls
            oControl.Enabled = bEnabled
            ' Keeps the excess amount disabled while the buildings excess option is false,
            ' matching optBexcess_ValueChanged.
            If oControl.Name = "numBExcessAmount" Then
                If bEnabled AndAlso optBexcess.GetValue() = False Then
                    oControl.Enabled = False
                End If
            End If
        Next

        Me.ButtonContentsQuote.Visible = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.RoadsideAssist, m_ClientData)

    End Sub

    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value

            ' SetReadOnly is applied only when the tab control has pages, but ButtonQuote is
            ' updated either way.
            If TabControl1.TabPages.Count > 0 Then
                ScreenUtils.SetReadOnly(mReadOnly, TabControl1)
            End If
            Me.ButtonQuote.Enabled = Not mReadOnly
        End Set
    End Property


    Private Sub BuildingsContents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Without a client, the option controls get no sales info UID and ButtonQuote keeps its
        ' designer visibility.
        If m_ClientData Is Nothing = False Then
            Me.optMoreBbusiness.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optBunoccupied.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optBclaims.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optBrefused.SalesInfoUID = m_ClientData.CurrentSalesInfoUID

            Me.optCexcess.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optCfacts.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optCawayHome.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optChighRisk.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
            Me.optCclaim.SalesInfoUID = m_ClientData.CurrentSalesInfoUID

            Me.ButtonQuote.Visible = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.RoadsideAssist, m_ClientData)
        End If
    End Sub

    Private Sub ButtonContentsQuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonContentsQuote.Click
        ' Disabled until Contents returns, so the button can't be clicked again while the quote
        ' call is still running.
        ButtonContentsQuote.Enabled = False
        FactFindStandardIntegrationController.Contents(m_ClientData)
        ButtonContentsQuote.Enabled = True
    End Sub

#End Region

    Private Sub optBexcess_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optBexcess.ValueChanged
        ' The label and the amount field are hidden and disabled together, so no excess amount is
        ' shown when there is no excess.
        If optBexcess.GetValue = False Then
            Label4.Visible = False
            Label4.Enabled = False
            Me.numBExcessAmount.Enabled = False
            Me.numBExcessAmount.Visible = False
        Else
            Label4.Visible = True
            Label4.Enabled = True
            Me.numBExcessAmount.Enabled = True
            Me.numBExcessAmount.Visible = True
        End If

        RaiseEvent FactFindControlValidating()
    End Sub
End Class
End Namespace
