' Declares the designer-generated side of a Windows Forms class: five labeled text boxes, a
' button, and private numeric, string and array fields that keep their values for the life of each
' form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSwdDXF

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses, and assigning a
    ''' different control to the field moves those bindings to the new one.
    ''' </summary>
    Friend WithEvents TxbMjSz4 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents TxbMjSz3 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents TxbMjSz2 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents TxbMjSz1 As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents TxbMjSz0 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents BtnDefault As Button

    ''' <summary>
    ''' Numeric fields start at zero and string fields at Nothing when the form is created, so any
    ''' read before assignment sees those defaults.
    ''' </summary>
    Private DxfHenkou As Short
    Private DxfScl As Single
    Private dxfHoseichi As Single
    Private GLx0 As Single
    Private GLy0 As Single
    Private GLx1 As Single
    Private GLy1 As Single
    Private ClmWidth As Single
    Private FlagAng As Single
    Private SwOffset As Single
    Private SwRev As Short
    Private NOffset As Single
    Private NRev As Short
    Private NdotW As Single
    Private GradLtype As Short
    Private Wwsw As Single
    Private Wnsw1 As Single
    Private Wnsw2 As Single
    Private Nwid As Single
    Private Nmax As Single
    Private Ndiv As Single
    Private NvalEnt As Short
    Private ans As String
    Private dxfUSE As Short
    Private HandleNum As Integer
    Private MaxEntt As Integer
    ''' <summary>
    ''' This array is declared without bounds, so it stays Nothing until ReDim or an assignment
    ''' gives it elements.
    ''' </summary>
    Private Entity1() As String
    Private Hdr0 As Short
    Private Blks0 As Short
    Private DxfName As String
    Private Hscl As Single
    Private dxDotPich As Single
    Private DXi As Integer
    Private dxLay As String
    Private dxLTy As Short
    Private dxLCol As Short
    Private dxWd As Single
    Private dxCSz As Single
    Private dxMk As String
    Private dxPLn As Short
    Private dxMoji As String
    Private dxRot As Single
    Private dxR As Single
    Private Eni As Short
    Private Enj As Short
    Private X0 As Single
    Private X1 As Single
    Private xs As Single
    Private ys As Single
    Private Y0 As Single
    Private Y1 As Single
    ''' <summary>
    ''' Like Entity1, these control arrays must be assigned before they are indexed, or the access
    ''' throws NullReferenceException.
    ''' </summary>
    Private LayerBox() As TextBox
    Private LwidBox() As TextBox
    Private LtypBox() As ComboBox
    Private LcolBox() As ComboBox
    Private MojiSzBox() As TextBox

End Class
