' Holds the designer-managed half of a partial Windows Forms class derived from BaseSubForm. It
' defines the screen's ID and name constants and keeps references to a ProductRegistrationService,
' a ProductDataFunctions instance and an integer type code. It then overrides Dispose and declares
' the WithEvents fields for the screen's controls, which the designer code creates and places. Any
' fields added here must also be built in the designer code, or they stay Nothing at run time.
Option Explicit On 

Imports Microsoft.VisualBasic
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Forms
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls

''' <summary>
''' 420107M08P01V01(商品データ編集) - ProductDataEditForm
''' </summary>
''' <remarks>商品データ編集を行う</remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProductDataEditForm
    Inherits BaseSubForm

    '************************************************************************************************
    ' 定数定義
    '************************************************************************************************
#Region "定数定義"

    ''' <summary>画面ID</summary>
    Public Const FORM_ID As String = "420107M08P01V01"

    ''' <summary>親画面ID</summary>
    Public Const PARENT_FORM_ID As String = "420107M08P01V01"

    ''' <summary>画面名称</summary>
    Public Const FORM_NM As String = "商品データ編集"

#End Region


    '************************************************************************************************
    ' インスタンス変数の宣言
    '************************************************************************************************
#Region "インスタンス変数"

    ''' <summary>
    ''' ProductRegistrationService
    ''' </summary>
    Private service As ProductRegistrationService

    ''' <summary>
    ''' ProductDataFunctions
    ''' </summary>
    Private _functions As ProductDataFunctions

    ''' <summary>
    ''' Holds a plain integer code that starts at 0 until something assigns it; nothing in this file
    ''' sets or reads it.
    ''' </summary>
    Private Shohin_Type As Integer

#End Region

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base class still disposes the form even if disposing the
        ' component container throws.
        Try
            ' When disposing is False, the call comes from finalization, so other managed objects
            ' are left alone. The container is Nothing when the designer added no components that
            ' need one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This always runs, and it lets the base form release its own handle and child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handlers with Handles clauses attach to them. If one
    ''' of these fields is later given a new instance, those handlers move to the new control.
    ''' </summary>
    Friend WithEvents lblPGNM As System.Windows.Forms.Label
    Friend WithEvents CollapseGroupBox4 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox
    ''' <summary>
    ''' These ten text fields share the suffixes 01 to 10 with the lblBiko labels below. The order
    ''' they are declared in has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents txtshohin_biko01 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko05 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko09 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko06 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko10 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko02 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko07 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko03 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko08 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents txtshohin_biko04 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents CollapseGroupBox3 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox
    Friend WithEvents CollapsePanel1 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel
    ''' <summary>
    ''' This custom grid control is the only grid-type field on the form.
    ''' </summary>
    Friend WithEvents frgGrid As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx
    ''' <summary>
    ''' This is the form's only numeric-entry field; the other inputs are text boxes and drop-downs.
    ''' </summary>
    Friend WithEvents txtyuso_kosu As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditNumber
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbSaki_com_member_id As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents lblMode As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblBiko09 As System.Windows.Forms.Label
    Friend WithEvents lblBiko08 As System.Windows.Forms.Label
    Friend WithEvents lblBiko10 As System.Windows.Forms.Label
    Friend WithEvents lblBiko07 As System.Windows.Forms.Label
    Friend WithEvents lblBiko06 As System.Windows.Forms.Label
    Friend WithEvents lblBiko05 As System.Windows.Forms.Label
    Friend WithEvents lblBiko04 As System.Windows.Forms.Label
    Friend WithEvents lblBiko03 As System.Windows.Forms.Label
    Friend WithEvents lblBiko02 As System.Windows.Forms.Label
    Friend WithEvents lblBiko01 As System.Windows.Forms.Label
    Friend WithEvents LblTaxRate As System.Windows.Forms.Label
    ''' <summary>
    ''' This drop-down is declared next to the labels LblTaxRate and lblTaxRateKbn, which are two
    ''' separate Label fields.
    ''' </summary>
    Friend WithEvents cmbtax_rate_kbn As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents lblTaxRateKbn As System.Windows.Forms.Label

End Class
