''' <summary>
''' Drives the BrivaNia main form by control name against a temporary David root, and checks the
''' konfiguration.ini it writes and reads and the captions of the modal boxes it shows. The
''' constructor creates a random folder with Tld\COMMON inside it and points DAVID_ROOT at that
''' folder, because DvISEAPI.Logon returns it as the account's root. Dispose deletes the folder.
''' Open builds and shows the form inside Answer, so every modal box is answered and its caption
''' recorded. Find and Click read the main field, so each test must call Open first.
''' </summary>
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' A random name keeps runs apart; the PfadWechseln test reuses its last segment as a folder
    ''' name under Personal.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly common As String = Path.Combine(root, "Tld", "COMMON")
    ''' <summary>
    ''' Nothing until Open runs; Dispose checks for that.
    ''' </summary>
    Private main As BrivaNia.Main

    Public Sub New()
        Directory.CreateDirectory(common)
        ' The variable is process-wide; each test's constructor sets it again, after the first
        ' test may have cleared it.
        Environment.SetEnvironmentVariable("DAVID_ROOT", root)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If main IsNot Nothing Then main.Dispose()
        Directory.Delete(root, True)
    End Sub

    Private Function Open() As List(Of String)
        main = New BrivaNia.Main
        ' Show runs inside Answer, so boxes raised while the form loads are answered; an empty
        ' list means a quiet start.
        Return Answer(AddressOf main.Show)
    End Function

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' With searchAll True, nested containers such as group boxes are searched too; index 0
        ' throws when no control has the name.
        Return DirectCast(main.Controls.Find(name, True)(0), T)
    End Function

    Private Function Click(ByVal name As String, Optional ByVal reply As Func(Of Form, DialogResult) = Nothing) As List(Of String)
        ' Menu items aren't in Controls, so each top-level menu's direct drop-down items are
        ' searched before any button.
        For Each menu As ToolStripMenuItem In Find(Of MenuStrip)("MenuStrip1").Items
            Dim item = menu.DropDownItems.Find(name, False)
            If item.Length > 0 Then Return Answer(AddressOf item(0).PerformClick, reply)
        Next
        Return Answer(AddressOf Find(Of Button)(name).PerformClick, reply)
    End Function

    Private Function Ini() As String()
        Return File.ReadAllLines(Path.Combine(common, "konfiguration.ini"))
    End Function

    <Fact>
    Public Sub Start_LoadsTheIniSilently_OrClosesWhenTheLogonFails()
        ' A saved variabel choice: Typ=5 with an empty pbx, rihmb true and ctp=exp, which the
        ' asserts below map to rdb_ctp1.
        File.WriteAllLines(Path.Combine(common, "konfiguration.ini"), {"[connect]", "Typ=5", "pbx=", "azvw=true", "rihmb=true", "ctp=exp"})
        Assert.Empty(Open())
        Assert.Equal("variabel", Find(Of ComboBox)("cmb_Telefonanlage").Text)
        Assert.True(Find(Of CheckBox)("chb_Rihmb").Checked)
        Assert.True(Find(Of RadioButton)("rdb_ctp1").Checked)
        ' The next Open replaces main, so this form is disposed here.
        main.Dispose()

        ' With DAVID_ROOT unset, Logon throws; the form must show one "Fehler" box and not stay
        ' visible.
        Environment.SetEnvironmentVariable("DAVID_ROOT", Nothing)
        Assert.Equal({"Fehler"}, Open())
        Assert.False(main.Visible)
    End Sub

    <Fact>
    Public Sub Telefonanlage_OnlyVariabelEnablesTheOptions()
        Open()
        Find(Of ComboBox)("cmb_Telefonanlage").Text = "variabel"
        Assert.True(Find(Of CheckBox)("chb_Azvw").Enabled AndAlso Find(Of CheckBox)("chb_Rihmb").Enabled AndAlso Find(Of GroupBox)("gb_Verbindungsart").Enabled)
        Find(Of ComboBox)("cmb_Telefonanlage").Text = "Agfeo AS40"
        ' OrElse makes the assert fail if any one of the three is still enabled.
        Assert.False(Find(Of CheckBox)("chb_Azvw").Enabled OrElse Find(Of CheckBox)("chb_Rihmb").Enabled OrElse Find(Of GroupBox)("gb_Verbindungsart").Enabled)
    End Sub

    <Fact>
    Public Sub Speichern_WritesTheChoice_OrReportsAMissingFolder()
        Open()
        Find(Of ComboBox)("cmb_Telefonanlage").Text = "variabel"
        Find(Of CheckBox)("chb_Azvw").Checked = True
        Find(Of RadioButton)("rdb_ctp1").Checked = True
        ' variabel with azvw and rdb_ctp1 must give Typ=5, an empty pbx, azvw=true, rihmb=false
        ' and ctp=exp.
        Assert.Equal({"Speichern erfolgreich"}, Click("btn_Save"))
        Assert.Equal({"[connect]", "Typ=5", "pbx=", "azvw=true", "rihmb=false", "ctp=exp"}, Ini())

        ' Elmeg must give Typ=4 and pbx=elmeg; azvw stays true from before, and rdb_ctp2 gives
        ' ctp=imp.
        Find(Of ComboBox)("cmb_Telefonanlage").Text = "Elmeg"
        Find(Of RadioButton)("rdb_ctp2").Checked = True
        Assert.Equal({"Speichern erfolgreich"}, Click("SpeichernToolStripMenuItem"))
        Assert.Equal({"[connect]", "Typ=4", "pbx=elmeg", "azvw=true", "rihmb=false", "ctp=imp"}, Ini())

        ' Without COMMON, saving must report "Fehler".
        Directory.Delete(common, True)
        Assert.Equal({"Fehler"}, Click("btn_Save"))
    End Sub

    <Fact>
    Public Sub Laden_ReadsTheSavedFileBack_OrReportsItMissing()
        Open()
        ' No file has been saved yet, so loading must fail.
        Assert.Equal({"Fehler"}, Click("LadenToolStripMenuItem"))
        Find(Of ComboBox)("cmb_Telefonanlage").Text = "variabel"
        Find(Of CheckBox)("chb_Rihmb").Checked = True
        Find(Of RadioButton)("rdb_ctp2").Checked = True
        Click("btn_Save")

        ' All three controls are moved off the saved values, so each assert below shows what Laden
        ' restored from the file.
        Find(Of ComboBox)("cmb_Telefonanlage").Text = "Standard"
        Find(Of CheckBox)("chb_Rihmb").Checked = False
        Find(Of RadioButton)("rdb_ctp1").Checked = True
        Assert.Equal({"Laden erfolgreich"}, Click("LadenToolStripMenuItem"))
        Assert.Equal("variabel", Find(Of ComboBox)("cmb_Telefonanlage").Text)
        Assert.True(Find(Of CheckBox)("chb_Rihmb").Checked)
        Assert.True(Find(Of RadioButton)("rdb_ctp2").Checked)
    End Sub

    <Fact>
    Public Sub PfadWechseln_LoadsTheChosenFolderAfterYes_AndSavesThere()
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), Path.GetFileName(root))
        Directory.CreateDirectory(folder)
        Try
            File.WriteAllLines(Path.Combine(folder, "konfiguration.ini"), {"[connect]", "Typ=4", "pbx=elmeg", "azvw=false", "rihmb=false", "ctp=imp"})
            Open()
            Dim captions = Click("PfadWechselnToolStripMenuItem",
                Function(f)
                    ' Yes confirms loading. Any other box except the success message is taken as
                    ' the folder dialog, and the folder is selected before OK.
                    If f.Text = "Daten laden?" Then Return DialogResult.Yes
                    If f.Text <> "Laden erfolgreich" Then PickFolder(f, Path.GetFileName(folder))
                    Return DialogResult.OK
                End Function)
            ' Skip(1) drops the first caption, the folder dialog's, whose text isn't checked.
            Assert.Equal({"Daten laden?", "Laden erfolgreich"}, captions.Skip(1))
            Assert.Equal("Elmeg", Find(Of ComboBox)("cmb_Telefonanlage").Text)

            ' With the old file gone, the saved file's Typ=4 line shows that saving goes to the
            ' chosen folder.
            File.Delete(Path.Combine(folder, "konfiguration.ini"))
            Click("btn_Save")
            Assert.Equal("Typ=4", File.ReadAllLines(Path.Combine(folder, "konfiguration.ini"))(1))
        Finally
            ' The folder lies outside root, so Dispose wouldn't remove it.
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' Picks the folder of that name below Personal in the folder dialog.
    Private Shared Sub PickFolder(ByVal dialog As Form, ByVal name As String)
        ' Single throws unless the dialog holds exactly one TreeView.
        Dim tree = dialog.Controls.OfType(Of TreeView)().Single()
        Dim personal = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Personal")
        ' The node is expanded so its child nodes are there before the search.
        personal.Expand()
        tree.SelectedNode = personal.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
    End Sub

    <Fact>
    Public Sub ScriptInstallieren_CopiesAndKeepsOldScripts_OrReportsAMissingFolder()
        ' The script is copied from the folder of the running program, here the test host's.
        Dim script = Path.Combine(Application.StartupPath, "connect.dcc")
        ' Overwrites any copy left by an earlier run.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "connect.dcc"), script, True)
        Try
            Open()
            ' A first install must show one "Meldung" box and copy the script byte for byte.
            Assert.Equal({"Meldung"}, Click("btn_Script"))
            Assert.Equal(File.ReadAllText(script), File.ReadAllText(Path.Combine(common, "connect.dcc")))
            Click("btn_Script")
            ' Each later install must keep the earlier script, here as connect1.dcc and
            ' connect2.dcc.
            Click("btn_Script")
            Assert.True(File.Exists(Path.Combine(common, "connect1.dcc")) AndAlso File.Exists(Path.Combine(common, "connect2.dcc")))

            Directory.Delete(common, True)
            ' Without COMMON, one box must still appear, under another caption.
            Dim captions = Click("btn_Script")
            Assert.Single(captions)
            Assert.NotEqual("Meldung", captions(0))
        Finally
            File.Delete(script)
        End Try
    End Sub

    <Fact>
    Public Sub About_OpensAboutBox1()
        Open()
        Dim about As Form = Nothing
        Click("AboutToolStripMenuItem", Function(f)
                                              about = f
                                              Return DialogResult.OK
                                          End Function)
        ' IsType checks the exact type, not a derived one.
        Assert.IsType(Of BrivaNia.AboutBox1)(about)
    End Sub
End Class
