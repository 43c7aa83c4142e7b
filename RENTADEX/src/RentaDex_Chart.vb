' A partial Windows Forms window that builds its controls in the constructor, releases its
' component container on Dispose, and holds several flags and an empty table named DataBank.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Math
Imports System.Double
Imports System.stRING
Imports VarApp
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Dictionary
Imports ChartFX.WinForms
Imports KineticaRT.Controls.Dial

Partial Public Class RentaDex_Chart
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no container-owned component was added, and disposing is
        ' False during finalization, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Private LOAD As Boolean = True
    ''' <summary>
    ''' Created empty, with no columns, each time the form is constructed.
    ''' </summary>
    Private Dt As System.Data.DataTable = New System.Data.DataTable("DataBank")
    Private cvc As Boolean = False
    Public PASSMAP As Boolean = False
    Public aggmaplock As Boolean = False
    Private inibsetstripe As Boolean = False
    Private rosso As Boolean = False
#End Region
End Class
