' Main form of the inventory and accounting application; it creates one object per module class as
' fields when the form is built, and releases its component container when disposed.
Imports System
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Classes
Imports SystemInfo
Imports FilesManager
Imports BasicData
Imports Inventory_Stocks
Imports PointOfSales
Imports Purchases
Imports Accounting
Imports Reports
Imports SettingSystem
Imports Data_Synchronization
Imports System.Windows.Forms

Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These field initializers run before the constructor body, so every module object exists
    ''' before InitializeComponent is called.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim mesg As String = ""
    Dim Regi As New SettingSystem.ClsSetting
    Dim FileManager As New ClsFiles
    Dim BasicData As New ClsBasicData
    Dim Report As New ClsReport
    Dim Setting As New ClsSetting
    Dim Stocks As New ClsInventory
    Dim Sales As New ClsPointOfSales
    Dim Purchases As New ClsPurchases
    Dim Account As New ClsAccounting
    Dim SynData As New Data_Synchronization.ClsData_Syn
    Dim ClsPer As New ClsPermissions
    Dim SynGaid As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal, and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base Form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
