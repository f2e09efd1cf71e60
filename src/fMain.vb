<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The value of disposing is False when this is reached from the finalizer. Managed
            ' members must not be touched then, so the container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form still releases its window handle even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Separator9 As Elegant.Ui.Separator
    Friend WithEvents Menu8 As Elegant.Ui.Button
    Friend WithEvents Button35 As Elegant.Ui.Button
    Friend WithEvents PopupMenu3 As Elegant.Ui.PopupMenu
    Friend WithEvents Button36 As Elegant.Ui.Button
    Friend WithEvents Button37 As Elegant.Ui.Button
    Friend WithEvents Button38 As Elegant.Ui.Button
    Friend WithEvents Button39 As Elegant.Ui.Button
    Friend WithEvents Button40 As Elegant.Ui.Button
    Friend WithEvents Separator10 As Elegant.Ui.Separator
    Friend WithEvents DropDown4 As Elegant.Ui.DropDown
    Friend WithEvents Menu9 As Elegant.Ui.Button
    Friend WithEvents Button42 As Elegant.Ui.Button
    Friend WithEvents Button43 As Elegant.Ui.Button
    Friend WithEvents Button44 As Elegant.Ui.Button
    Friend WithEvents RibbonGroup5 As Elegant.Ui.RibbonGroup
    Friend WithEvents Button14 As Elegant.Ui.Button
    Friend WithEvents Button29 As Elegant.Ui.Button
    Friend WithEvents PopupMenu4 As Elegant.Ui.PopupMenu
    Friend WithEvents ToggleButton1 As Elegant.Ui.ToggleButton
    Friend WithEvents ToggleButton2 As Elegant.Ui.ToggleButton
    Friend WithEvents ToggleButton3 As Elegant.Ui.ToggleButton
    Friend WithEvents ToggleButton4 As Elegant.Ui.ToggleButton
    Friend WithEvents ToggleButton5 As Elegant.Ui.ToggleButton
    Friend WithEvents ToggleButton6 As Elegant.Ui.ToggleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Separator11 As Elegant.Ui.Separator
    Friend WithEvents Separator12 As Elegant.Ui.Separator
    Friend WithEvents Menu10 As Elegant.Ui.Button
    Friend WithEvents Menu11 As Elegant.Ui.Button
    Friend WithEvents Menu12 As Elegant.Ui.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuNotifyIcon1 As System.Windows.Forms.ContextMenuStrip

#Region " gestion clavier et capture d'ecran"
    ''' <summary>
    ''' Async key state is read at the moment of the call, so hotkeys can be caught by polling even
    ''' when this window lacks focus. A negative result (high bit set) means the key is down right
    ''' now. The low bit only says the key was pressed since an earlier call, and other programs'
    ''' calls can clear it.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short
#End Region

End Class
