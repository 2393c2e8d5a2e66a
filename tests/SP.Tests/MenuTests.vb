Imports System.IO

' Every menu of both main windows, as a user opens them: the Basic tiles of Menu_Utama and its six
' sub-menus (tiles and their context menus), then the MDI_Parent menu bar; and Log Out.
<Collection("SP")>
Public Class MenuTests
    Private ReadOnly Fx As SpFixture

    Const Trial As String = "Menu Ini Tidak Bisa Diakses Pada Masa Uji Coba. Mohon Lakukan Aktivasi Untuk Mengakses Menu Ini"

    ' Messages that are the program's ordinary answer to opening an item on a fresh database, or on
    ' one where the other classes already ran this month's credit-line interest (the start of each
    ' text). Questions (texts ending in "?") are answered No and are expected too.
    Shared ReadOnly Expected As String() = {
        Trial,
        "Silahkan Pilih",
        "Transaksi Bunga dan Administrasi Rekening Koran Bulan",
        "Error Checking Update. Please Check Your Internet Connection"}

    ' Known, left alone: Windows-only pieces with no counterpart here (the .chm help viewer and the
    ' on-screen keyboard osk.exe).
    Shared ReadOnly Known As String() = {"The help viewer could not load", "OSKToolStripMenuItem_Click "}

    ' Items that exit or switch windows (driven separately below), and Bunga Deposito (both modes),
    ' which runs the deposit interest batch at once, with no question, on every deposit due.
    Shared ReadOnly Skipped As String() = {"btnBack", "btnSwitch", "btnLogout", "ExitToolStripMenuItem", "lblMinimize",
        "mnuBungaDeposito", "mnuTBJ_Bunga"}

    Private ReadOnly Problems As New List(Of String)
    Private ReadOnly Log As New List(Of String)
    Private WithEvents Modals As New Timer With {.Interval = 150}
    Private Before As New HashSet(Of Form)
    Private Opened As New List(Of String)

    Public Sub New(fx As SpFixture)
        Me.Fx = fx
    End Sub

    Private Shared Function Shown() As HashSet(Of Form)
        Return New HashSet(Of Form)(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible))
    End Function

    ' A screen shown with ShowDialog would hold the click: it is noted and closed.
    Private Sub Modals_Tick(sender As Object, e As EventArgs) Handles Modals.Tick
        For Each f In Shown()
            If f.Modal AndAlso Not Before.Contains(f) AndAlso Not f.GetType().Name.Contains("MessageBox") Then
                Opened.Add(f.Name & " (modal)")
                f.Close()
            End If
        Next
    End Sub

    Private Sub OnThreadException(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Problems.Add("(thread) " & e.Exception.GetType().Name & ": " & e.Exception.Message)
        Log.Add(e.Exception.ToString())
    End Sub

    ' Clicks one item, closes whatever it opened and keeps the messages it showed.
    Private Sub Open(name As String, click As Action, d As Dialogs, Optional answer As DialogResult = DialogResult.No)
        Before = Shown()
        Opened.Clear()
        Dim n = d.Texts.Count
        d.Answer = answer
        Dim p = Problems.Count
        Try
            click()
        Catch ex As Exception
            Problems.Add(name & ": " & ex.GetType().Name & ": " & ex.Message)
        End Try
        For i = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
        For Each f In Shown()
            If Not Before.Contains(f) Then
                Opened.Add(f.Name)
                Try
                    f.Close()
                Catch ex As Exception
                    Problems.Add(name & " closing " & f.Name & ": " & ex.GetType().Name & ": " & ex.Message)
                End Try
            End If
        Next
        Application.DoEvents()
        Dim texts = d.Texts.Skip(n).ToList()
        For Each t In texts
            If Not t.TrimEnd().EndsWith("?") AndAlso Not Expected.Concat(Known).Any(Function(x) t.StartsWith(x)) Then Problems.Add(name & ": " & t)
        Next
        For i = p To Problems.Count - 1
            If Not Problems(i).StartsWith(name) Then Problems(i) = name & " " & Problems(i)
        Next
        Log.Add(name & " -> " & String.Join(", ", Opened) & If(texts.Count > 0, " | " & String.Join(" | ", texts), ""))
        ' Reports printed from a list ask whether to open that list now: Yes opens it.
        If answer = DialogResult.No AndAlso texts.Any(Function(t) t.EndsWith("membukanya sekarang?")) Then Open(name & " [Yes]", click, d, DialogResult.Yes)
    End Sub

    Private Shared Function Leaves(items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        Dim l As New List(Of ToolStripMenuItem)
        For Each i In items.OfType(Of ToolStripMenuItem)()
            If i.DropDownItems.Count = 0 Then l.Add(i) Else l.AddRange(Leaves(i.DropDownItems))
        Next
        Return l
    End Function

    Private Shared Function Path(i As ToolStripItem) As String
        Dim owner = i.OwnerItem
        Return If(owner Is Nothing, "", Path(owner) & ">") & i.Text
    End Function

    Private Function Showed(item As String, text As String) As Boolean
        Return Log.Any(Function(l) l.StartsWith(item & " -> ") AndAlso l.Contains(text))
    End Function

    Private Sub LogIn(mode As String)
        For Each f In Shown()
            If f.Name = "MDI_Parent" OrElse f.Name = "Menu_Utama" Then f.Hide()
        Next
        SP.My.MySettings.Default.Mode = mode
        ' The program starts with its splash screen, which hands over to Login.
        If Not SP.My.MyProject.Forms.SplashScreen.Created Then
            SP.My.MyProject.Forms.SplashScreen.Show()
            Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.Login.Visible))
        End If
        With SP.My.MyProject.Forms.Login
            .Show()
            .txtUser.Text = "admin"
            .txtPassword.Text = "admin"
            .btnLogin.PerformClick()
        End With
    End Sub

    <Fact>
    Public Sub Every_menu_item_of_both_main_windows_opens_its_screen()
        AddHandler Application.ThreadException, AddressOf OnThreadException
        Modals.Start()
        Try
            Using d As New Dialogs
                LogIn("Basic")
                Dim main = SP.My.MyProject.Forms.Menu_Utama
                Assert.True(WaitUntil(Function() main.Visible))
                Dim subs As Form() = {SP.My.MyProject.Forms.Menu_MasterData, SP.My.MyProject.Forms.Menu_Transaksi,
                    SP.My.MyProject.Forms.Menu_TransaksiAkuntansi, SP.My.MyProject.Forms.Menu_Laporan,
                    SP.My.MyProject.Forms.Menu_LaporanAkuntansi, SP.My.MyProject.Forms.Menu_Tools}
                Dim tiles = {main.btnMasterData, main.btnTransaksi, main.btnTransaksiAkuntansi, main.btnLaporan, main.btnLaporanAkuntansi, main.btnTools}
                For k = 0 To tiles.Length - 1
                    Dim tile = tiles(k), menu = subs(k)
                    tile.PerformClick()
                    Assert.True(menu.Visible, tile.Text & " did not open " & menu.Name)
                    For Each b In menu.Controls.OfType(Of Button)().Where(Function(x) Not Skipped.Contains(x.Name)).OrderBy(Function(x) x.TabIndex)
                        Open("B:" & menu.Name & ">" & b.Text, Sub() b.PerformClick(), d)
                    Next
                    For Each c In menu.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public) _
                            .Where(Function(x) GetType(ContextMenuStrip).IsAssignableFrom(x.FieldType)).Select(Function(x) CType(x.GetValue(menu), ContextMenuStrip))
                        c.Hide()
                        For Each i In Leaves(c.Items).Where(Function(x) Not Skipped.Contains(x.Name))
                            Open("B:" & menu.Name & ">" & c.Name & ">" & Path(i), Sub() i.PerformClick(), d)
                        Next
                    Next
                    CType(menu.Controls.Find("btnBack", True)(0), Button).PerformClick()
                    Assert.True(main.Visible)
                Next
                Open("B:Keluar", Sub() main.btnKeluar.PerformClick(), d, DialogResult.Cancel)
                Open("B:Bantuan", Sub() main.btnBantuan.PerformClick(), d)

                main.btnSwitch.PerformClick()
                Dim mdi = SP.My.MyProject.Forms.MDI_Parent
                Assert.True(WaitUntil(Function() mdi.Visible))
                For Each i In Leaves(mdi.MenuStrip.Items).Where(Function(x) Not Skipped.Contains(x.Name))
                    If Not i.Available OrElse Not i.Enabled Then
                        Log.Add("A:" & Path(i) & " (hidden or disabled)")
                        Continue For
                    End If
                    Open("A:" & Path(i), Sub() i.PerformClick(), d)
                Next
                ' A Basic sub-menu still open once the mode is Advance opens its screens inside MDI_Parent.
                Dim akun = SP.My.MyProject.Forms.Menu_LaporanAkuntansi
                akun.Show()
                For Each b In {akun.btnJUM, akun.btnBukuBesar, akun.btnLaporanKeuangan}
                    Open("A:" & akun.Name & ">" & b.Text, Sub()
                                                             b.PerformClick()
                                                             Dim n = Shown().Except(Before).ToList()
                                                             Assert.True(n.Count > 0 AndAlso n.All(Function(f) f.MdiParent Is mdi))
                                                         End Sub, d)
                Next
                akun.Hide()
                Open("A:Exit", Sub() mdi.ExitToolStripMenuItem.PerformClick(), d, DialogResult.Cancel)
                Assert.True(mdi.Visible)
                ' Leave as a user does, back at Login.
                mdi.btnLogout.PerformClick()
                Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.Login.Visible))
            End Using
        Finally
            Modals.Stop()
            RemoveHandler Application.ThreadException, AddressOf OnThreadException
            File.WriteAllLines(IO.Path.Combine(Fx.Output, "menus.log"), Log.Concat({"", "PROBLEMS"}).Concat(Problems))
        End Try
        Assert.True(Problems.Count = 0, String.Join(vbLf, Problems))
        ' The trial stays in force: the company screen is refused in both modes.
        Assert.True(Showed("B:Menu_MasterData>Perusahaan", Trial))
        Assert.True(Showed("A:&Master Data>Perusahaan", Trial))
        Assert.False(Log.Any(Function(l) l.Contains("Vendors")))
    End Sub
End Class
