Imports System.ServiceProcess
Imports Microsoft.Win32
Imports crmDBA

''' --------------------------------------------------------------
''' <summary>
''' The Links object groups the global paths and settings so they are
''' easily accessible. The MBL live path is read from the registry.
''' </summary>
''' --------------------------------------------------------------
Public Class Links
    Public AutoConfigRun As Boolean = False		'determines whether we have run environment setup
    Public QAS_enabled As Boolean
    Public OUTLOOK_enabled As Boolean
    Public OUTLOOK_monitor As Boolean
    Public TRIGOLD_datapath As String			'MBL history trigold dir
    ''' <summary>
    ''' Read through MBL_datapath, which fills this from the registry whenever it is Nothing or
    ''' empty.
    ''' </summary>
    Private _MBL_datapath As String			'MBL live trigold dir
    Public MTE_datapath As String				'MTE folder and subfolders
    Public M2000_datapath As String			'M2000 Data directory/TRIGOLD
    Public TMOS_datapath As String				'TMOS directory
    Public InertiaAgentNo As String			'this is the directory name for the agent on inertia e.g., EXT1

    ''' --------------------------------------------------------------
    ''' <summary>
    ''' Gets the MBL live database directory.
    ''' Reads it from the registry if it is nothing or empty.
    ''' </summary>
    ''' <value></value>
    ''' --------------------------------------------------------------
    Public Property MBL_datapath() As String
        Get
            ' Nothing and "" are treated alike, so a blank value assigned through the setter also
            ' falls back to the registry here.
            If IsNothing(_MBL_datapath) OrElse _MBL_datapath.Length = 0 Then
                'get path from registry
                Dim path As String
                path = DataAccess.RegValue(RegistryHive.LocalMachine, "SOFTWARE\MBL", "Location", "")
                If Not IsNothing(path) AndAlso path.Length > 0 Then
                    ' The registry Location is the parent folder, e.g. "C:\Data" becomes
                    ' "C:\Data\MBL".
                    _MBL_datapath = path & "\MBL"
                Else
                    ' An empty result is not cached as found, so every later get reads the
                    ' registry again until the key has a value.
                    _MBL_datapath = ""
                End If
            End If
            Return _MBL_datapath
        End Get
        Set(ByVal Value As String)
            ' Assigning Nothing or "" makes the next get read the registry again.
            _MBL_datapath = Value
        End Set
    End Property

End Class
