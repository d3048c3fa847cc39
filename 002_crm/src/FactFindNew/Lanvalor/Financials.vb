Option Strict Off
Imports crm.FactFindNew
Imports crmDBA.ClientDataSet
Imports System.Windows.Forms.Control

Namespace FactFindNew.Lanvalor

	Public Class Financials
		Inherits crm.FactFindNew.Financials

		Private _objLanvalorFactfindType As FactFindType

		Public Sub New()
			MyBase.New(True)
			InitializeComponent()
		End Sub

		''' <summary>
		''' False while no client data is loaded.
		''' </summary>
		Public Overrides ReadOnly Property IsComplete() As Boolean
			Get
				Dim blnReply As Boolean = False

				'---check the main box controls
				If Not m_ClientData Is Nothing Then
					Me.mandatoryExtenderFinancials.ValidateAll()
					' IsValid is read only after ValidateAll has run over every control. The next
					' line uses And rather than AndAlso, so CreditHistoryValid and
					' CommitmentsValid both always run and both button icons are refreshed even
					' when an earlier check has already failed.
					blnReply = Me.mandatoryExtenderFinancials.IsValid
					'---check the buttons
					blnReply = blnReply And CreditHistoryValid() And CommitmentsValid()
				End If

				Return blnReply
			End Get
		End Property

		Public Property LanvalorFactFindType() As FactFindType
			Get
				Return Me._objLanvalorFactfindType
			End Get
			Set(ByVal Value As FactFindType)
				Me._objLanvalorFactfindType = Value
			End Set
		End Property


		''' <summary>
		''' The fact-find type is stored first because InitializeMandatoryStatus, called below,
		''' branches on it.
		''' </summary>
		Public Overloads Overrides Sub LoadData(ByRef pobjClientData As crmDBA.Client, ByVal pobjLanvalorFactFindType As FactFindType)

			Me.LanvalorFactFindType = pobjLanvalorFactFindType

			'---load up the basics
			MyBase.LoadData(pobjClientData)

			'---populate the others
			cboApp1Bank.Text = m_ClientData.GetDataValue("Financials_App1BankDetails")
			txtApp1BankOther.Text = m_ClientData.GetDataValue("Financials_App1BankDetailsOther")

			If m_ClientData.isJoint = True Then
				cboApp2Bank.Text = m_ClientData.GetDataValue("Financials_App2BankDetails")
				txtApp2BankOther.Text = m_ClientData.GetDataValue("Financials_App2BankDetailsOther")
			End If

			'---set the mandatory status for the controls that are mandatory
			Me.InitializeFinancialsControl()
			' This needs the client data loaded by the base class, because it checks isJoint.
			Me.InitializeMandatoryStatus()

			'---trigger each control manually as if it actually got touched
			cboApp1Bank_SelectedIndexChanged(Nothing, Nothing)
			' Both handlers are called after the bank text is loaded, so the Other boxes match the
			' stored values. Both calls are needed because the shared Other label depends on both
			' combos. The handlers ignore sender and e, so Nothing is passed.
			cboApp2Bank_SelectedIndexChanged(Nothing, Nothing)
		End Sub

		Public Overrides Sub SaveData()

			MyBase.SaveData()

			'---the controls to save
			m_ClientData.SetDataValue("Financials_App1BankDetails", cboApp1Bank.Text)
			m_ClientData.SetDataValue("Financials_App1BankDetailsOther", txtApp1BankOther.Text)

			' The second applicant is only written for a joint case, so App2 values already stored
			' for a single applicant are left as they were.
			If m_ClientData.isJoint = True Then
				m_ClientData.SetDataValue("Financials_App2BankDetails", cboApp2Bank.Text)
				m_ClientData.SetDataValue("Financials_App2BankDetailsOther", txtApp2BankOther.Text)
			End If
		End Sub

		Protected Overrides Sub InitializeFinancialsControl()

			btnIncome.Text = "Income Details"
			btnAdverse.Text = "Credit History Details   "
			btnAdverse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			btnAdverse.Width = 144
			btnCommits.Text = "Commitment Details "
			btnCommits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			btnCommits.Width = 125
			btnCommits.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft


			'---mortgage control
			Me.PanelMort.Enabled = True
			Me.PanelMort.Visible = True

			'---bank
			Me.lblBank.Enabled = True
			Me.lblBank.Visible = True
			If Not Me.ReadOnly Then Me.cboApp1Bank.Enabled = True
			Me.cboApp1Bank.Visible = True
			If Not Me.ReadOnly Then Me.cboApp2Bank.Enabled = m_ClientData.isJoint
			Me.cboApp2Bank.Visible = True

			'---bank Other
			Me.lblBankOther.Enabled = True
			' The Other fields start hidden. The bank handlers set their Enabled and Visible again
			' from the selected text.
			Me.lblBankOther.Visible = False
			Me.txtApp1BankOther.Enabled = True
			Me.txtApp1BankOther.Visible = False
			Me.txtApp2BankOther.Enabled = m_ClientData.isJoint
			Me.txtApp2BankOther.Visible = False

			'---prove income year 1
			'---removed 16/01/2008
			Me.Label4.Visible = False
			Me.optProveIncome1.Enabled = False
			Me.optProveIncome1.Visible = False

			Me.optProveIncome2.Enabled = False
			Me.optProveIncome2.Visible = False

			'---things that are hidden
			Me.lblBudget.Visible = False
			Me.numBudgetAvail.Enabled = False
			Me.numBudgetAvail.Visible = False

			Me.btnPlanner.Enabled = False
			Me.btnPlanner.Visible = False

		End Sub

		''' <summary>
		''' Only the MortgageFound and MortgageLooking types add mandatory fields here. The second
		''' applicant's fields are added only for a joint case. The same version value is passed to
		''' every call.
		''' </summary>
		Protected Overrides Sub InitializeMandatoryStatus()

			Dim lngUserVersion As crmDBA.SystemInfo.UserSettings.eCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor

			'---set the mandatory status specific to this app type
			If Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound Or _
			Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageLooking Then

				'---App1
				SetMandatoryStatus(Me.numGrossIncome1, Me, True, lngUserVersion)
				SetMandatoryStatus(Me.optAdverse1, Me.PanelMort, True, lngUserVersion)
				SetMandatoryStatus(Me.numTotalNetIncome1, Me.GroupBox1, True, lngUserVersion)

				'---App2
				If m_ClientData.isJoint() Then

					SetMandatoryStatus(Me.numGrossIncome2, Me, True, lngUserVersion)
					SetMandatoryStatus(Me.optAdverse2, Me.PanelMort, True, lngUserVersion)
					SetMandatoryStatus(Me.numTotalNetIncome2, Me.GroupBox1, True, lngUserVersion)

				End If

			End If

		End Sub

		''' <summary>
		''' The base result is returned unchanged, and only the button image follows it. A disabled
		''' button gets no image at all.
		''' </summary>
		Protected Overrides Function CreditHistoryValid() As Boolean
			'---are we to do the actual checking of data ??
			Dim blnReply As Boolean = MyBase.CreditHistoryValid()

			'---set the button icon to .. ? based on the validity as passed in
			If Me.btnAdverse.Enabled Then
				'---checkcommitments & history may not even be enabled (frozen, no history ever)
				If blnReply Then
					'---all rows are valid
					Me.btnAdverse.Image = Me.GetTickIcon
				Else
					Me.btnAdverse.Image = Me.GetCrossIcon
				End If
			Else
				Me.btnAdverse.Image = Nothing
			End If

			'---send back the answer if needed
			Return blnReply
		End Function

		Private _bmpTick As System.Drawing.Bitmap
		Private _bmpCross As System.Drawing.Bitmap

		Protected Function GetTickIcon() As System.Drawing.Bitmap
			If _bmpTick Is Nothing Then _bmpTick = My.Resources.tick.ToBitmap
			Return _bmpTick
		End Function

		Protected Function GetCrossIcon() As System.Drawing.Bitmap
			If _bmpCross Is Nothing Then _bmpCross = My.Resources.cross.ToBitmap
			Return _bmpCross
		End Function

		Protected Overrides Sub cboApp1Bank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
			'---do we show the Other box ?
			If cboApp1Bank.Text.ToLower = "other" Then
				txtApp1BankOther.Enabled = True
				txtApp1BankOther.Visible = True
				lblBankOther.Visible = True
			Else
				txtApp1BankOther.Enabled = False
				txtApp1BankOther.Visible = False
				If Not cboApp2Bank.Text.ToLower = "other" Then
					' The Other label is shared by both applicants, so it is hidden only when
					' neither bank reads "other", ignoring case.
					lblBankOther.Visible = False
				End If
			End If
		End Sub

		Protected Overrides Sub cboApp2Bank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
			'---do we show the Other box ?
			If cboApp2Bank.Text.ToLower = "other" Then
				txtApp2BankOther.Enabled = True
				txtApp2BankOther.Visible = True
				lblBankOther.Visible = True
			Else
				txtApp2BankOther.Enabled = False
				txtApp2BankOther.Visible = False
				If Not cboApp1Bank.Text.ToLower = "other" Then
					lblBankOther.Visible = False
				End If
			End If
		End Sub

		Protected Overrides Sub btnCommits_Click(ByVal sender As Object, ByVal e As System.EventArgs)

			'---get the commitments screen up so that we can set the new values
			Dim objCommitments As New crm.FactFindNew.Commitments(m_ClientData)
			objCommitments.LanvalorFactFindType = Me.LanvalorFactFindType
			objCommitments.ShowDialog()

			'---grab the new values
			Me.numCommits1.Value = objCommitments.GetApp1Commits()
			Me.numCommits2.Value = objCommitments.GetApp2Commits()
			' Monthly outgoings are the two applicants' totals added, e.g. 250 + 100 = 350. The
			' values are read back however the dialog was closed.
			Me.numMonthlyOutgoings.Value = objCommitments.GetApp1Commits() + objCommitments.GetApp2Commits()
			objCommitments.Dispose()
			objCommitments = Nothing

			'---does the Commitments button need setting to TRUE ?
			Me.mandatoryExtenderFinancials_ControlValidating()

		End Sub

		''' <summary>
		''' An empty Commitments table, or one with only deleted rows, counts as valid and clears
		''' the button image. Otherwise the check stops at the first invalid row and the button
		''' shows a cross.
		''' </summary>
		Private Function CommitmentsValid() As Boolean

			'---are we to do the actual checking of data ??
			Dim blnReply As Boolean = True
			Dim intNumRows As Integer = 0

			'---grab out the Commitments table & check each row (data check)
			Using dtCommitments As crmDBA.ClientDataSet.ffCommitmentsDataTable = m_ClientData.GetCommitments

				For Each objDataRow As crmDBA.ClientDataSet.ffCommitmentsRow In dtCommitments.Rows

					If objDataRow.RowState <> DataRowState.Deleted Then
						intNumRows += 1
						blnReply = Me.ValidateCommitmentRow(objDataRow)

						'---exit the loop if blnReply is FALSE
						If Not blnReply Then
							Exit For
						End If
					End If
				Next
			End Using

			'---set the button icon to .. ? based on the validity as passed in
			If intNumRows > 0 Then
				If blnReply Then
					'---all rows are valid
					Me.btnCommits.Image = Me.GetTickIcon
				Else
					Me.btnCommits.Image = Me.GetCrossIcon
				End If
			Else
				Me.btnCommits.Image = Nothing
			End If

			'---send back the answer if needed
			Return blnReply
		End Function

		''' <summary>
		''' Builds a Commitment screen for the row without showing it, then runs its load and
		''' validation. The row counts as valid when that screen would let OK be pressed. The Using
		''' block disposes the screen afterwards.
		''' </summary>
		Private Function ValidateCommitmentRow(ByRef oDataRow As crmDBA.ClientDataSet.ffCommitmentsRow) As Boolean

			Dim blnReply As Boolean = True

			Using objCommitment As New crm.FactFindNew.Commitment(m_ClientData, oDataRow)
				objCommitment.LanvalorFactFindType = Me.LanvalorFactFindType
				objCommitment.Commitment_Load(Nothing, Nothing)
				objCommitment.MandatoryExtender1_ControlValidating()
				blnReply = objCommitment.btnOK.Enabled
			End Using

			Return blnReply
		End Function

	End Class

End Namespace
