Option Strict Off
Option Explicit On
Imports crmDBA.ClientDataSet
Imports System.Data.SqlClient
Imports crmDBA.crmHelperDBAccess
Imports crmDBA.DBAccess
Imports crmDBA.crmDBHelper
Imports crmDBA.crmHelperAudit
Imports crmCommon.crmConstants
Imports crmCommon.crmFunctions.crmFunction

Imports GalnoRix.Intergration
Imports crmReports
Imports crmLinks
Imports crmLinks.MBLapplication
Imports crmLinks.MBLapplication.MTE

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProductDetail
    Inherits System.Windows.Forms.Form

    ''' <summary> Stores the all the details of the MTE application form</summary>
    Private _MTEforms As crmLinks.MBLapplication.MTE.MTEforms

    ''' <summary>
    ''' Container used by designer-created components such as ImageList1, ToolTip1 and ErrorProv.
    ''' Components added to it are disposed along with the container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Public m_InsuranceRec As InsuranceDetailsRow
    ''' <summary>
    ''' The three commission totals are Double, but _TotalCommisGross is Decimal. With Option Strict
    ''' Off, mixing them converts implicitly. Converting a Double that is NaN, infinite or outside
    ''' the Decimal range to Decimal throws OverflowException. Double also cannot hold most decimal
    ''' fractions exactly, so 0.1 + 0.2 does not equal 0.3.
    ''' </summary>
    Dim m_TotalCommis As Double
    Dim m_TotalCommisSplit As Double
    Dim m_TotalCommisFirm As Double

    'as we want the gross commission so consider only the amount deducted from it.
    Dim _TotalCommisGross As Decimal

    Dim man As MandatoryFields


    ''' <summary>
    ''' Integer field that starts at 0 each time the form is created. It is not shared between
    ''' instances.
    ''' </summary>
    Dim TypeChangeCount As Integer

    ''' <summary>
    ''' A lock to allow user to write once-only the Application Date field from default value to entered value. 
    ''' Then locks field protecting the application date value from being reverted back to the default populated value on each save
    ''' </summary>
    ''' <remarks></remarks>
    Dim _ApplicationDateSet As Boolean

    ''' <summary>
    ''' The pending application date is held as text. It is Nothing until assigned, and it must be
    ''' parsed before being compared with the date controls.
    ''' </summary>
    Private tempApplicationDate As String

    '' Variable to hold the client fee information. 
    Dim _ClientFee As Decimal

    ''' <summary>
    ''' Starts as False. Any code that relies on it to tell loading from user edits depends on it
    ''' being set before controls are populated and cleared afterwards.
    ''' </summary>
    Private isloading As Boolean

    ''' <summary>
    ''' The LTV value is held as text, not as the number shown in the LTV NumberBox. It must be
    ''' converted before any comparison or calculation.
    ''' </summary>
    Private tempLTVvalue As String

End Class
