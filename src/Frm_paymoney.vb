' Declares the designer half of a Windows Forms window: DevExpress grid columns, two date editors,
' text boxes, check boxes, a combo box and buttons, plus Boolean permission flags and one string
' flag. The constructor builds the controls, and Dispose frees the component container before the
' base form.
Imports DevExpress.Data.Filtering
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_paymoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code that uses the controls declared below belongs after this call, not before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if disposing the container throws.
        Try
            ' The container is disposed only when disposing is True, meaning an explicit Dispose
            ' rather than finalization; the Nothing check covers a container that was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, so handlers follow whatever object is
    ''' later assigned.
    ''' </summary>
    Friend WithEvents Docno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Acccode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Accdes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Moneytype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtRname As System.Windows.Forms.TextBox
    Friend WithEvents TxtRtitle As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAddline As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAcpayeeonly As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboPrinttype As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrintcheque As System.Windows.Forms.Button
    Friend WithEvents BtnSeekrcode As System.Windows.Forms.Button
    Friend WithEvents TxtRcode As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents TxtFilepath As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxDesign As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDatetype As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Every permission flag starts True, so each operation is allowed until other code clears it.
    ''' </summary>
    Dim mCanopen As Boolean = True        '可以打开单据
    Dim mCanadd As Boolean = True         '可以添加单据
    Dim mCanedit As Boolean = True       '可以修改单据
    Dim mCandelete As Boolean = True      '可以删除单据
    Dim mCanprint As Boolean = True       '可以打印单据
    Dim mCandesign As Boolean = True    '可以设计单据
    ''' <summary>
    ''' This is a string flag starting at "N", not a Boolean, so tests against it compare text.
    ''' </summary>
    Dim mChkrundoc As String = "N"
End Class
