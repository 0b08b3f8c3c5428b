Imports System.Reflection

Public Class VBMenusTests

    ' Runs the click, which opens a modal message box; a timer on the same thread finds the box, reads
    ' "<title>: <text>" from it and closes it, so the click returns. Nothing when no box opened.
    Private Shared Function MessageShownBy(click As Action) As String
        Dim shown As String = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms
                        If open.GetType().Name = "MessageBoxForm" Then
                            Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                            shown = open.Text & ": " & CStr(text.GetValue(open))
                            open.Close()
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            click()
        End Using
        Return shown
    End Function

    Private Shared Function Texts(menu As Menu) As String()
        Return menu.MenuItems.Cast(Of MenuItem)().Select(Function(item) item.Text).ToArray()
    End Function

    <Fact>
    Public Sub LoadBuildsTheMainMenuAndAnEntryShowsItsMessage()
        Using form As New VBMenus.Form1
            form.Show()
            Dim bar As MainMenu = form.Menu
            Assert.Equal({"Datei", "Bearbeiten", "?"}, Texts(bar))
            Assert.Equal({"Öffnen", "Speichern", "Speichern unter", "Schließen", "Alles Schließen", "-", "Beenden"}, Texts(bar.MenuItems(0)))
            Assert.Equal({"Kopieren", "Ausschneiden", "Einfügen", "-", "Löschen"}, Texts(bar.MenuItems(1)))
            Assert.Equal({"Hilfe", "Assistent", "Online", "-", "Info"}, Texts(bar.MenuItems(2)))
            Assert.Equal("Info: Das 'Speichern unter' Menü wurde gewählt", MessageShownBy(AddressOf bar.MenuItems(0).MenuItems(2).PerformClick))
            Assert.Equal("Info: Das 'Löschen' Menü wurde gewählt", MessageShownBy(AddressOf bar.MenuItems(1).MenuItems(4).PerformClick))
            Assert.Null(MessageShownBy(AddressOf bar.MenuItems(2).MenuItems(3).PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub RightButtonUpOpensTheContextMenuAtTheCursorAndAnItemShowsItsMessage()
        Using form As New VBMenus.Form1
            form.Show()
            Dim shownAt As New List(Of Point)
            ' The open menu runs its own message loop, in which no timer ticks; a call posted from Popup
            ' runs in it, notes where the menu's window stands and hides it, as a click elsewhere would.
            AddHandler form.ContextMenu1.Popup,
                Sub() form.BeginInvoke(New Action(
                    Sub()
                        Dim window As Control = CType(GetType(Menu).GetField("Wnd", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form.ContextMenu1), Control)
                        shownAt.Add(window.Location)
                        window.Hide()
                    End Sub))
            Dim mouseUp As MethodInfo = GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic)
            mouseUp.Invoke(form, {New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0)})
            Assert.Empty(shownAt)
            mouseUp.Invoke(form, {New MouseEventArgs(MouseButtons.Right, 1, 40, 30, 0)})
            Assert.Equal({form.PointToScreen(New Point(40, 30))}, shownAt)
            Assert.Equal("Info: Das 'Browser starten' Kontext-Menü wurde gewählt", MessageShownBy(AddressOf form.mnuBrowser.PerformClick))
        End Using
    End Sub

End Class
