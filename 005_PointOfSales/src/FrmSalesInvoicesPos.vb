Imports Classes
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim Report As New ReportDocument()
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsTlv As New TLV
    Dim TbD As New DataTable
    Dim TbG As New DataTable
    Dim TbU As New DataTable
    Dim TbI As New DataTable
    Dim BarCodeAdd As String = ""
    ''' <summary>
    ''' Kept as the text "False", not a Boolean, so it must be compared as a string.
    ''' </summary>
    Dim RoomNo As String = "False"
    Dim SMSSend As String = "False"
    ''' <summary>
    ''' VB array sizes give the upper index, so this holds four slots (0 to 3). ObInformation holds
    ''' five and ObOffer three.
    ''' </summary>
    Dim objDis(3) As Object
    Dim ObInformation(4) As Object
    Dim X As Boolean = True
    Dim CloseOrder As String = ""
    Dim DisUser As String = ""
    Dim PrintAuto As String = ""
    Dim ShowDep As String = ""
    Dim NameCompany As String = ""
    Public SitNo As String = "0"
    Public PerNo As String = "0"
    Dim DeleteROW As String = ""
    Dim DSJ As New DataSet
    Dim ObOffer(2) As Object
    Dim RWG As Integer = 0
    Dim RUG As Integer = 0
    Dim RWI As Integer = 0
    Dim RUI As Integer = 0
    ' The data adapters and command builders of the groups, items, units and lines grids; cmd is
    ' also the command of the settings reads.
    Dim Ad, AdG, AdI, AdU As SqlClient.SqlDataAdapter
    Dim cmd As Object
    Dim cmdG, cmdI, cmdU As SqlClient.SqlCommandBuilder
    ' The customer display's serial settings and the scale label's layout, from the registry.
    Dim MSGWelcome, PortNo, Speed, ParityNo, DataBit, StopBit, HandShaking As String
    Dim ParitySelected As IO.Ports.Parity
    Dim DataSelected As Integer
    Dim StopSelected As IO.Ports.StopBits
    Dim LineData() As Byte
    Dim POSFlag, PosCode, TotalPriceCategory, Weight, CheckDigit, WeightTax As String
    Dim PosCodeValue, TotalPriceCategoryValue, WeightValue, CheckDigitValue As String
    Dim paramFields As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
