' Partial designer half of the main form: it disposes the designer's component container when the
' form is disposed, declares the ribbon bars, buttons, item containers, a check box and a folder
' dialog, and holds private state for a selected comm port, its index and the currently displayed
' form.
Imports System
Imports System.IO.Ports
Imports System.Text.Encoding
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports VillaSoft.Framework.DeviceNotification
Imports System.Math
Imports Microsoft.Win32
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_MainContainer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and
            ' only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call comes last so the form's own resources are released after its
            ' components.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these items' events; reassigning a field rewires
    ''' those handlers to the new item.
    ''' </summary>
    Friend WithEvents Btn_ImportLansara As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_SaveFile_IPOnly As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBar_CurrentSettings As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents Btn_Current_Settings As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_SaveAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_MergeSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Dlg_DirectorySelect As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Rbar_QuickDownload As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents Btn_QuickDownload As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Rbar_Clear_Plans As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer17 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_Clear_Plans As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBar_Clear_Memory As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer24 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_ClearPC_Alogs As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_Clear_PC_Panels As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer25 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_Clear_PC_BScans As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' Being a CheckBoxItem, this item keeps its own checked state between clicks.
    ''' </summary>
    Friend WithEvents Btn_KeepTrace As DevComponents.DotNetBar.CheckBoxItem

    ''' <summary>
    ''' Holds the selected comm port as text, separately from the integer index declared next.
    ''' </summary>
    Private CommPortSelected As String
    Private CommPortIndex As Integer
    ''' <summary>
    ''' Holds a Form reference and is Nothing until assigned.
    ''' </summary>
    Private CurrentDisplayed As Form

    'enable ms word

    '=============================
    '=== Declarations for device
    'notification

    '=============================


    Private Shared GUID_VSAPPLAUNCH As Guid


End Class
