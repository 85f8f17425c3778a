' Declares the controls of a Windows Forms screen built around a data grid (many text columns and
' one check box column, a button, two labels and a custom text box), together with private state
' for the rest of the partial class. The designer fields are created elsewhere in the partial
' class and released through the Dispose override, which frees the components container before the
' base form cleans up. The private flags and settings objects have no initializers, so they hold
' False or Nothing until other code assigns them. With Option Strict Off, implicit narrowing
' conversions and late binding compile in this file.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form

#Region "オブジェクト変数"
#Region "Windows フォーム デザイナで生成されたコード"
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call (disposing True), never from
        ' the finalizer, and only when it exists, since it stays Nothing if the designer added no
        ' components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form and its child controls are released even
        ' when there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses, and Friend exposes
    ''' them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents lblS_Date As System.Windows.Forms.Label
    Friend WithEvents MAISUU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HINBAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S_DATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLOR_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZE_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the only check box column among the grid columns; every other column is a text box
    ''' column.
    ''' </summary>
    Friend WithEvents Complete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DKINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TEIKA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUMON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUMON_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIIRE_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAKER_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TENPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DENPNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KUBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIIRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAKER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DENP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SEQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GYO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MGYO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CD2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CM1_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CM2_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CM1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CM2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ITAK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KISETU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JAN2_UKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZENO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TANTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KISETU_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUNRI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZE_ALL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEMO1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEMO2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KOSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLASS_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDownLoadProg As System.Windows.Forms.Button
    Friend WithEvents lblJan As System.Windows.Forms.Label
    Friend WithEvents txtJAN As NnsTextBox.NnsTextBox
    ''' <summary>
    ''' This field is declared without WithEvents, so Handles clauses cannot bind to this editing
    ''' control and its events must be attached with AddHandler.
    ''' </summary>
    Private TextEditCtrl As System.Windows.Forms.DataGridViewTextBoxEditingControl

#End Region
    Private mblnFlgCancel As Boolean
    ''' <summary>
    ''' The list holds Long values, so leading zeros of a numeric code are not kept; it stays
    ''' Nothing until a list is created.
    ''' </summary>
    Private mlstErrJan As List(Of Long)
    Private mblnChk_Cancel As Boolean
    Private mblnERR_On As Boolean
    Private mblnFlgUpKey As Boolean

    ''' <summary>
    ''' Starts as False until assigned.
    ''' </summary>
    Private mblnFlagFromTagTR As Boolean       '2021/02/10 タグ屋からの起動かどうか(True:タグ屋からの起動)

    ''' <summary>
    ''' Both settings objects start as Nothing and must be assigned before their members are read.
    ''' </summary>
    Private mudtDR300 As XmlData
    Private mudtMyIni As XmlMyIni
    Private mblnUseTenpo As Boolean     '2011.08.30 追加

#End Region

End Class
