' Defines a designer-generated Windows Forms form that holds eighteen WebBrowser controls, along
' with a few state fields. Dispose releases the component container before handing off to the base
' Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class wb
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this partial class bind to this browser's events, and
    ''' rebinds them whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents w_lycos As System.Windows.Forms.WebBrowser
    Friend WithEvents w_yahoo As System.Windows.Forms.WebBrowser
    Friend WithEvents w_duck As System.Windows.Forms.WebBrowser
    Friend WithEvents w_alhea As System.Windows.Forms.WebBrowser
    Friend WithEvents w_bing As System.Windows.Forms.WebBrowser
    Friend WithEvents w_myweb As System.Windows.Forms.WebBrowser
    Friend WithEvents w_web As System.Windows.Forms.WebBrowser
    Friend WithEvents w_googlea As System.Windows.Forms.WebBrowser
    Friend WithEvents w_google As System.Windows.Forms.WebBrowser
    Friend WithEvents w_entire As System.Windows.Forms.WebBrowser
    Friend WithEvents w_start As System.Windows.Forms.WebBrowser
    Friend WithEvents w_contenko As System.Windows.Forms.WebBrowser
    Friend WithEvents w_wow As System.Windows.Forms.WebBrowser
    Friend WithEvents w_blekko As System.Windows.Forms.WebBrowser
    Friend WithEvents w_aol As System.Windows.Forms.WebBrowser
    Friend WithEvents w_ask As System.Windows.Forms.WebBrowser
    Friend WithEvents w_ixquick As System.Windows.Forms.WebBrowser
    Friend WithEvents w_yahoomx As System.Windows.Forms.WebBrowser

    Dim ativado As Boolean
    Dim tempini As System.Windows.Forms.Timer
    Dim fim_google As Boolean
    ''' <summary>
    ''' Declaring the bound as 50 gives 51 slots, indexed 0 through 50.
    ''' </summary>
    Dim osfalso(50) As String

    ''' <summary>
    ''' Any added setup must come after InitializeComponent so that it runs against the built
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose, and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base Form is disposed even if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
