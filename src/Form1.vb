' Partial Windows Form class that declares the form's controls, its state fields and its disposal
' logic. The constructor calls InitializeComponent, and Dispose releases the components container
' before handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses, and Friend
    ''' makes them reachable from elsewhere in the assembly.
    ''' </summary>
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label8 As Label
    Friend WithEvents AboutVer As Label
    Friend WithEvents updChk As CheckBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label15 As Label
    Friend WithEvents ConfigFileS As TextBox
    Friend WithEvents ConfigFileB As Button
    Friend WithEvents ImagButton As Button
    Friend WithEvents DontCheckCB As CheckBox
    Friend WithEvents ResetB As Button

    Dim hold As Boolean
    Dim tick As Boolean
    Dim NoDBUG As Boolean = True

    Dim TNKGood As Color = Color.LightGreen
    Dim TNKChange As Color = Color.LightSalmon
    Dim TNKBad As Color = Color.Red

    Dim com As String
    Dim ConfigFile As String
    ''' <summary>
    ''' Three elements exist from the start, so indexes 0 to 2 can be read before any assignment.
    ''' </summary>
    Dim UpdA() As String = {"", "", ""}

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not on the finalizer path,
            ' and only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally ensures the base Form is disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
