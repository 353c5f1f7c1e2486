' Holds the designer-side half of the SwedenMain class, meaning the WithEvents fields for printing
' components, grid columns, labels, menu items, buttons and a save dialog, plus private state
' fields. Its Dispose override releases the designer's component container before handing off to
' the base class.
Option Strict On

Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SwedenMain

    Private Grid1NowRow As Integer
    Private ans As String
    Private MeFName As String
    Private Ntxt As String
    Public Jichin As Short
    Private GyoH As Single

    Private tpflgJici As String
    Private FileExt As String
    Private TxtFname As String
    Private FunoTxt As String
    Private ClayBrush As Brush
    Private SandBrush As Brush
    Private GravBrush As Brush

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing is True), not from
            ' a finalizer, and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Whatever the designer adds to this container is freed with the form by Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these objects' events.
    ''' </summary>
    Friend WithEvents PrintDataSheet1 As PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents C1Wsw As DataGridViewTextBoxColumn
    Friend WithEvents C2Na As DataGridViewTextBoxColumn
    Friend WithEvents C3D As DataGridViewTextBoxColumn
    Friend WithEvents C4Soil As DataGridViewTextBoxColumn
    Friend WithEvents C5Memo As DataGridViewTextBoxColumn
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents ツールOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MsOption As ToolStripMenuItem
    Friend WithEvents Label13 As Label
    Friend WithEvents TxbTokkiFont As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TSDXF As ToolStripMenuItem
    Friend WithEvents MSCalcText As ToolStripMenuItem
    Friend WithEvents LblCaution2 As Label
    Friend WithEvents LblCaution1 As Label
    Friend WithEvents SaveTextDialog As SaveFileDialog
    Friend WithEvents BtnCombUp As Button
    Friend WithEvents BtnCombLo As Button
    Friend WithEvents BtnCombRet As Button
    Friend WithEvents MsSeqPrint As ToolStripMenuItem
End Class
