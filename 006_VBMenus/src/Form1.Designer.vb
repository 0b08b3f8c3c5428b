Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuSendMail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBrowser As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCancel As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuSendMail = New System.Windows.Forms.MenuItem()
        Me.mnuBrowser = New System.Windows.Forms.MenuItem()
        Me.mnuCancel = New System.Windows.Forms.MenuItem()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSendMail, Me.mnuBrowser, Me.mnuCancel})
        '
        'mnuSendMail
        '
        Me.mnuSendMail.Index = 0
        Me.mnuSendMail.Text = "Email senden"
        '
        'mnuBrowser
        '
        Me.mnuBrowser.Index = 1
        Me.mnuBrowser.Text = "Browser starten"
        '
        'mnuCancel
        '
        Me.mnuCancel.Index = 2
        Me.mnuCancel.Text = "Abbrechen"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 238)
        Me.Name = "Form1"
        Me.Text = "Form1"

    End Sub

End Class
