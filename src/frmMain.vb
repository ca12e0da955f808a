' Declares the main form's startup entry point, its constructor and disposal, and the control
' fields that the form's other code reaches through WithEvents handlers. Main starts the message
' loop on a new frmMain. The constructor may record that form in a shared default-instance field
' before InitializeComponent builds the controls. Dispose releases the component container only on
' explicit disposal. Option Strict Off permits late binding and implicit narrowing conversions, so
' type errors can surface at run time rather than at compile time.
Option Strict Off
Option Explicit On 
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' STAThread puts the UI thread in a single-threaded apartment, which Windows Forms needs for
    ''' COM-backed features such as the common print dialog. Application.Run blocks until the new
    ''' form closes and then returns, ending the program.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New frmMain)

    End Sub
    ''' <summary>
    ''' The shared default instance is assigned at most once. When m_vb6FormDefInstance is already
    ''' set, later forms skip the whole block and leave it pointing at the first one.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Only the first qualifying construction claims the default slot. Any instance built after
        ' that is an ordinary form.
        If m_vb6FormDefInstance Is Nothing Then
            ' When the shared initializing flag is True, this instance becomes the default without
            ' any entry-point check.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' The empty Catch swallows any failure of the reflection lookup, for example
                ' EntryPoint being Nothing when the assembly has no entry point. In that case the
                ' form simply does not become the default instance.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True for a call through Dispose() and False from the finalizer. Managed
        ' components are released only in the first case, because other managed objects may
        ' already be finalized in the second.
        If Disposing Then
            ' The container can be Nothing if no designer component registered with it, so it is
            ' checked before use.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both paths so that the form's window handle and child controls are
        ' released.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Declaring a field WithEvents lets Handles clauses bind to it. Assigning a different object
    ''' to the field moves those handlers to the new object.
    ''' </summary>
    Public WithEvents cmdConfiguration As System.Windows.Forms.Button
    Public WithEvents cmdEditCustomer As System.Windows.Forms.Button
    Public WithEvents cmdNewCustomer As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend fields are visible only inside this assembly, while the Public ones above are visible
    ''' to any referencing code.
    ''' </summary>
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTrTime As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTrMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtTrYear As System.Windows.Forms.TextBox
    Public WithEvents txtAccNumber As System.Windows.Forms.TextBox
    Public WithEvents txtTrDay As System.Windows.Forms.TextBox
    Public WithEvents txtTr As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLogin As System.Windows.Forms.Label
    Friend WithEvents cmdLogINshow As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly without marshaling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents cmdViewZakah As System.Windows.Forms.Button
    Friend WithEvents chkAutoSearch As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSaveTr As System.Windows.Forms.Button
    Friend WithEvents cmdViewTr As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The PrintDialog lets the user choose the printer settings.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' The PrintDocument raises a PrintPage event for each page. Its handler must set HasMorePages
    ''' to get further pages.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents txtActDateyyyy As System.Windows.Forms.TextBox
    Friend WithEvents txtActDatemm As System.Windows.Forms.TextBox
    Friend WithEvents txtActDatedd As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtWithDateyyyy As System.Windows.Forms.TextBox
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLogOut As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents txtWithDatedd As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents txtWithDatemm As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdWithSearch As System.Windows.Forms.Button
    Friend WithEvents optActDate As System.Windows.Forms.RadioButton
    Friend WithEvents optWithDate As System.Windows.Forms.RadioButton
    Friend WithEvents optNewTr As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents grpProgressBar As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdLogOut As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdLogIn As System.Windows.Forms.Button
    Friend WithEvents txtDataSource As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LogInBox As System.Windows.Forms.GroupBox
    Friend WithEvents grpSet As System.Windows.Forms.GroupBox
    Friend WithEvents grpTr As System.Windows.Forms.GroupBox
    Friend WithEvents optPayZakah As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAdminPass As System.Windows.Forms.TextBox
    Friend WithEvents btnAdminPassOK As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents grpAdminPass As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPropName As System.Windows.Forms.TextBox
    Friend WithEvents cbTr As System.Windows.Forms.ComboBox
    Friend WithEvents cbAccNumber As System.Windows.Forms.ComboBox
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents cmdViewCust As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdViewZP As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdComputeZakah As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
#End Region 
#Region "Upgrade Support "
    ''' <summary>
    ''' This field is shared across every frmMain instance and stays Nothing until a constructor
    ''' assigns it. Code that reads it must allow for Nothing if no form has qualified yet.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmMain
    ''' <summary>
    ''' A Boolean that defaults to False. Within this code it is only read, in the constructor,
    ''' where True makes the next new form the default regardless of the assembly entry point.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
#End Region
End Class
