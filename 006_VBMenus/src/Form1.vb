' Builds the form's main menu in code when the form loads and shows a context menu on right-click,
' with every clickable entry reporting its own caption in a message box. Load creates three
' submenus of MenuItem arrays, copies each array into a parent item, and wraps the three parents
' in a MainMenu assigned to the form. All main-menu commands share OnClickHandler. The
' context-menu items share ContextMenuOnClickHandler. Form1_MouseUp pops up ContextMenu1 at the
' cursor.
Option Explicit

Public Class Form1

    ''' <summary>
    ''' InitializeComponent runs here, before Load fires, so ContextMenu1 and the mnu items wired by
    ''' the Handles clauses already exist when events arrive.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' hier die Menueeinträge des Hauptmenüs generieren

        ' Der Menüeintrag "Datei" mit Unterpunkten
        Dim menuItems1(6) As MenuItem
        menuItems1(0) = New MenuItem("Öffnen", _
         New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems1(1) = New MenuItem("Speichern", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems1(2) = New MenuItem("Speichern unter", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems1(3) = New MenuItem("Schließen", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems1(4) = New MenuItem("Alles Schließen", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        ' A caption of "-" renders as a separator line, so it gets no click handler.
        menuItems1(5) = New MenuItem("-")
        menuItems1(6) = New MenuItem("Beenden", _
            New System.EventHandler(AddressOf Me.OnClickHandler))

        'Das Array der Untereinträge Datei in die Collection der Datei-
        'Primärmenüleiste aufnehmen
        Dim menuItem1 As New MenuItem("Datei")
        ' Adding in index order fixes the display order, with Beenden last below the separator.
        For i As Integer = 0 To menuItems1.Length - 1
            menuItem1.MenuItems.Add(menuItems1(i))
        Next

        ' Der Menüeintrag Bearbeiten mit Untereinträgen
        Dim menuItems2(4) As MenuItem
        menuItems2(0) = New MenuItem("Kopieren", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems2(1) = New MenuItem("Ausschneiden", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems2(2) = New MenuItem("Einfügen", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems2(3) = New MenuItem("-")
        menuItems2(4) = New MenuItem("Löschen", _
            New System.EventHandler(AddressOf Me.OnClickHandler))

        Dim menuItem2 As New MenuItem("Bearbeiten")
        For i As Integer = 0 To menuItems2.Length - 1
            menuItem2.MenuItems.Add(menuItems2(i))
        Next

        ' Der Menüeintrag Hilfe mit Untereinträgen 
        Dim menuItems3(4) As MenuItem
        menuItems3(0) = New MenuItem("Hilfe", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems3(1) = New MenuItem("Assistent", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems3(2) = New MenuItem("Online", _
            New System.EventHandler(AddressOf Me.OnClickHandler))
        menuItems3(3) = New MenuItem("-")
        menuItems3(4) = New MenuItem("Info", _
            New System.EventHandler(AddressOf Me.OnClickHandler))

        ' "?" is the visible caption of the help menu.
        Dim menuItem3 As New MenuItem("?")
        For i As Integer = 0 To menuItems3.Length - 1
            menuItem3.MenuItems.Add(menuItems3(i))
        Next

        ' Jetzt wird das Hauptmenü aufgebaut
        ' und in die Form eingebunnden.
        Dim menu As New MainMenu(New System.Windows.Forms.MenuItem() _
                          {menuItem1, menuItem2, menuItem3})
        ' Assigning Me.Menu replaces any main menu the form had, showing Datei, Bearbeiten and ?
        ' in that order.
        Me.Menu = menu

    End Sub

    ''' <summary>
    ''' Every non-separator main-menu entry points here, so sender is the clicked MenuItem; clicking
    ''' Speichern shows "Das 'Speichern' Menü wurde gewählt".
    ''' </summary>
    Private Sub OnClickHandler(ByVal sender As System.Object, _
           ByVal e As System.EventArgs)
        Dim item As System.Windows.Forms.MenuItem = _
            CType(sender, System.Windows.Forms.MenuItem)
        ' Den Menütext des aufrufenden Sub übertragen
        MessageBox.Show("Das '" & item.Text & "' Menü wurde gewählt", _
               "Info", MessageBoxButtons.OK)

    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles MyBase.MouseUp

        ' Only a right-button release opens the menu. e.X and e.Y are form-client coordinates, so
        ' Show relative to Me places it at the pointer.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenu1.Show(Me, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub ContextMenuOnClickHandler(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) _
        Handles mnuSendMail.Click, _
                mnuBrowser.Click, _
                mnuCancel.Click

        ' All three handled items are MenuItems, so this cast holds for every sender routed here.
        Dim item As MenuItem = CType(sender, MenuItem)
        System.Windows.Forms.MessageBox.Show("Das '" & item.Text & "'" & _
             " Kontext-Menü wurde gewählt", "Info", MessageBoxButtons.OK)

    End Sub

End Class
