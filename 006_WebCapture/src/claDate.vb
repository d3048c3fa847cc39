Imports System.Text.RegularExpressions
Imports System.Xml.Schema
Imports System.Xml
Imports System.IO

Imports GalnoRix.Intergration

''' <summary>
''' Class for encapsulating and in-memory serialising DateTime values.
''' </summary>
Public Class claDate
    'class allows datetimes to be serialisable
    Private DateValue As Date
    Public Property [Date]() As Date
        Get
            Return DateValue
        End Get
        Set(ByVal value As Date)
            DateValue = value
        End Set
    End Property

    ''' <summary>
    ''' This is used to allow the insurance start date to be set and defaults to 2 weeks from the creation of the claDate object.
    ''' </summary>
    Public Property InsuranceStartDate() As Date
        Get
            ' Recalculated on every read as today plus 14 days, so a read on the 1st gives the
            ' 15th. Values set on it, including deserialised ones, are discarded.
            Return Date.Today.AddDays(14)
        End Get
        Set(ByVal value As Date)
            'bodge to stop it saving without erroring
        End Set
    End Property


End Class
