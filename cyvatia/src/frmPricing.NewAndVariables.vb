Option Strict On
Option Explicit On
Imports BasicFrameLibrary
Imports MathsLibrary
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Math
Imports cyvatia.PricingLibrary
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmPricing
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates the controls. Any
        ' setup that touches controls belongs after that call.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose. On the finalizer path disposing is
        ' False and those managed objects may already be collected.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form must release its own resources whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

#Region " Global Variables "

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 7 rows by 1 column. Only the last dimension can
    ''' be changed by ReDim Preserve, so columns can be added while the 7 rows stay fixed.
    ''' </summary>
    Dim c(6, 0) As String
    Dim PageSetup As New PageSetupDialog

    Dim strCurrencyText As String = ""
    Dim objCurrencyBox As Control

    ''' <summary>
    ''' ArrayList stores Object, so under Option Strict On every item read back must be cast to its
    ''' real type.
    ''' </summary>
    Dim arJobs As New ArrayList

    Dim blnSizing As Boolean = False

    Dim rs As New Resizer

#End Region

End Class
