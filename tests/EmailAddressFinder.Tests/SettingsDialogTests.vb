''' <summary>
''' The settings dialog and the main window, used as a person would: controls found by name, buttons
''' pressed, and each modal dialog that a handler opens answered from a timer.
''' </summary>
Public Class SettingsDialogTests
    Implements IDisposable

    ''' <summary>
    ''' Path.GetDirectoryName drops the last folder of UserAppDataPath, so this names the same file
    ''' that frmMain reaches with "\..\".
    ''' </summary>
    Private Shared ReadOnly SettingsFile As String = Path.Combine(Path.GetDirectoryName(Application.UserAppDataPath), "EmailAddressFinderSettings.xml")
    ''' <summary>
    ''' Every form opened through Open is collected here and disposed after the test, so no window
    ''' outlives its test.
    ''' </summary>
    Private ReadOnly forms As New List(Of Form)
    ''' <summary>What the last answered dialog showed.</summary>
    Private Shared shown As String

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts with no saved settings
        ' file; File.Delete raises no error when the file is absent.
        File.Delete(SettingsFile)
        ' The field is shared, so it is cleared here to keep one test's record from leaking into
        ' the next.
        shown = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        forms.ForEach(Sub(f) f.Dispose())
    End Sub

    Private Function Open(ByVal form As Form) As Form
        ' Show, not ShowDialog, keeps the test running while the form is open and leaves Modal
        ' false, so Answer never picks these forms.
        form.Show()
        forms.Add(form)
        Return form
    End Function

    Private Function Open(ByVal settings As AppSettings, ByVal edition As Integer) As Form
        Return Open(New dlgSettings(settings, edition))
    End Function

    ''' <summary>A control by name, late bound: the forms keep their controls private.</summary>
    Private Shared Function Find(ByVal form As Form, ByVal name As String) As Object
        ' Controls.Find searches nested containers, and indexing its result throws when no control
        ' has that name. The Object result lets the tests reach members such as Items or
        ' SelectedIndex late bound.
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Brings the button's tab page to the front, as a person must, and clicks it.</summary>
    Private Shared Sub Press(ByVal form As Form, ByVal name As String)
        Dim button As Control = Find(form, name)
        Dim page As Control = button.Parent
        Do Until page Is Nothing OrElse TypeOf page Is TabPage
            page = page.Parent
        Loop
        ' PerformClick does nothing unless the button can be selected, which needs it visible, so
        ' its tab page is brought to the front first.
        If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = page
        CType(button, Button).PerformClick()
    End Sub

    ''' <summary>Raises a key press or a double-click on a control.</summary>
    Private Shared Sub Raise(ByVal control As Object, ByVal method As String, ByVal e As EventArgs)
        ' OnKeyDown and OnDoubleClick are protected on Control, so they are called through
        ' reflection. This raises the event just as a user's key or double-click would, including
        ' any handler the dialog attaches.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {e})
    End Sub

    ''' <summary>Answers the next modal dialog of type T that opens.</summary>
    Private Shared Sub Answer(Of T As Form)(ByVal reply As Action(Of T))
        ' A Windows Forms timer ticks on the UI thread. A handler blocked in ShowDialog still
        ' pumps messages, so the tick arrives while the dialog is open. Answer must therefore be
        ' called before the press that opens the dialog.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Modal singles out a dialog opened with ShowDialog. Until one
                                   ' of type T exists, each tick does nothing.
                                   Dim dialog As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Modal)
                                   If dialog IsNot Nothing Then
                                       ' Disposing before the reply stops further ticks, so each
                                       ' call answers exactly one dialog.
                                       timer.Dispose()
                                       reply(dialog)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next word dialog with text, keeping what it showed.</summary>
    Private Shared Sub Enter(ByVal text As String)
        Answer(Of AddPhrasesToExclude)(Sub(f)
                                           ' The title, the description and the initial text are
                                           ' recorded, separated by "|", for the later EndsWith
                                           ' and Equal checks.
                                           shown = f.Text & "|" & Find(f, "labelDescription").Text & "|" & Find(f, "txtWordOrPhrase").Text
                                           Find(f, "txtWordOrPhrase").Text = text
                                           Press(f, "btnOK")
                                       End Sub)
    End Sub

    ''' <summary>
    ''' AppSettings has no value equality, so whole objects are compared through their XML.
    ''' </summary>
    Private Shared Function Serialize(ByVal settings As AppSettings) As String
        Dim writer As New StringWriter
        Call New XmlSerializer(GetType(AppSettings)).Serialize(writer, settings)
        Return writer.ToString()
    End Function

    <Fact>
    Public Sub OkSavesTheShownSettingsAndTheyOpenAgain()
        Dim s As New AppSettings With {.ProxyServerName = "proxy.test", .ProxyServerPort = 8080, .ProxyServerConnectionTimeOut = 20, .MaximunMinutes = 30,
            .MaxThreads = 8, .MaxinumURLToFound = 500, .WebPageVisitCustomDelayInSec = 2, .UseContainOnlyURL = True, .AutoSaveFreqency = 3}
        s.EmailAddressPhraseList.Add("noreply")
        s.ContainOnlyURLList.Add("shop")
        s.DoNotContainURLList.Add("forum")
        s.AddHTMlToReplaceBY(New HTMLSourceToReplace("<b>", "", False))
        s.AddHTMlToReplaceBY(New HTMLSourceToReplace("&amp;", "&", True))
        Dim dlg As Form = Open(s, 0)
        Dim names As String() = {"txtProxyServer", "txtProxyPort", "txtConnection", "txtSearchDuration", "spinEditMaxThreads", "spinEditMaximunURLs", "txtCustomDelay"}
        Assert.Equal("proxy.test 8080 20 30 8 500 2", String.Join(" ", names.Select(Function(n) Find(dlg, n).Text)))
        names = {"listEmailPhrase", "listBoxControlUseURL", "listBoxControlDoNotUSeURL"}
        Assert.Equal("noreply shop forum", String.Join(" ", names.Select(Function(n) Find(dlg, n).Items(0))))
        ' With UseContainOnlyURL True, the first search option is selected; with AutoSaveFreqency
        ' 3, the fourth frequency is selected.
        Assert.Equal({0, 3}, {Find(dlg, "radioGroupSearchOptions").SelectedIndex, Find(dlg, "radioGroupAutoSaveFrequency").SelectedIndex})
        Dim rules = CType(Find(dlg, "listView1"), ListView).Items.Cast(Of ListViewItem)
        ' Each rule row shows the source as its text, the replacement in its second column and the
        ' active flag as its check box.
        Assert.Equal("<b>,,False &amp;,&,True", String.Join(" ", rules.Select(Function(i) i.Text & "," & i.SubItems(1).Text & "," & i.Checked)))

        Find(dlg, "txtSearchDuration").Text = "45"
        Find(dlg, "txtPassword").Text = "secret"
        Find(dlg, "radioGroupSearchOptions").SelectedIndex = 1
        Press(dlg, "btnButton")

        Dim stored As AppSettings
        Using reader As New StreamReader(SettingsFile)
            stored = CType(New XmlSerializer(GetType(AppSettings)).Deserialize(reader), AppSettings)
        End Using
        ' The dialog wrote its edits into s itself, so s and the file must match field for field,
        ' including the 45 minutes and the changed option.
        Assert.Equal(Serialize(s), Serialize(stored))
        Assert.Equal(45, stored.MaximunMinutes)
        Assert.False(stored.UseContainOnlyURL)
        ' The proxy password must not appear as plain text in the file, yet opening the stored
        ' settings again shows it decrypted.
        Assert.DoesNotContain("secret", File.ReadAllText(SettingsFile))
        Assert.Equal("secret", Find(Open(stored, 0), "txtPassword").Text)
    End Sub

    <Fact>
    Public Sub AnEmptyDelayShowsTheErrorWritesNoFileAndChangesNoSetting()
        Dim s As New AppSettings
        Dim dlg As Form = Open(s, 0)
        Find(dlg, "txtProxyServer").Text = "proxy.test"
        Find(dlg, "txtCustomDelay").Text = ""
        ' The settings dialog itself is not modal, so only the error form it opens matches
        ' Answer(Of Form).
        Answer(Of Form)(Sub(f)
                            shown = f.Text
                            f.Close()
                        End Sub)
        Press(dlg, "btnButton")
        Assert.Equal(dlg.ProductName, shown)
        Assert.False(File.Exists(SettingsFile))
        Assert.True(dlg.Visible)
        ' Comparing with a fresh AppSettings shows that the edited server name never reached s
        ' when validation failed.
        Assert.Equal(Serialize(New AppSettings), Serialize(s))
    End Sub

    <Fact>
    Public Sub MainWindowOpensTheSettingsThatTheLastOkSaved()
        Dim main As Form = Open(New frmMain(""))
        ' The first pass saves with OK and the second cancels. Each answer is queued before
        ' btnSettings, because btnSettings_Click blocks in ShowDialog.
        For Each server In {"proxy.test", "cancelled.test"}
            Answer(Of dlgSettings)(Sub(f)
                                       Find(f, "txtProxyServer").Text = server
                                       Press(f, If(server = "proxy.test", "btnButton", "btnCancel"))
                                   End Sub)
            Press(main, "btnSettings")
        Next
        Answer(Of dlgSettings)(Sub(f)
                                   shown = Find(f, "txtProxyServer").Text
                                   f.Close()
                               End Sub)
        ' A new main window reads the file again, so the shown server proves that the cancelled
        ' pass wrote nothing.
        Press(Open(New frmMain("")), "btnSettings")
        Assert.Equal("proxy.test", shown)
    End Sub

    <Fact>
    Public Sub PhrasesAreAddedEditedAndRemoved()
        Dim s As New AppSettings With {.UseEmailAddressPhrases = True}
        s.EmailAddressPhraseList.AddRange({"a", "b", "c"})
        Dim dlg As Form = Open(s, 0)
        Dim list As ListBox = Find(dlg, "listEmailPhrase")
        Enter("spam")
        Press(dlg, "btnAddPhrase")
        Enter(" ")
        Press(dlg, "btnAddPhrase")
        ' No answer is queued, so this press would hang if it opened the word dialog; with nothing
        ' selected, edit must do nothing.
        Press(dlg, "btnEditWordorPhrase")
        list.SelectedIndex = 1
        Enter("B")
        Press(dlg, "btnEditWordorPhrase")
        ' The word dialog opens holding the selected item's current text.
        Assert.EndsWith("|b", shown)
        list.ClearSelected()
        list.SelectedIndex = 2
        Enter("C")
        Raise(list, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        list.ClearSelected()
        list.SelectedIndex = 0
        Enter("A")
        Raise(list, "OnDoubleClick", EventArgs.Empty)
        ' Edits replace items in place and keep their order, and the blank " " was never added.
        Assert.Equal({"A", "B", "C", "spam"}, list.Items.Cast(Of String))
        list.ClearSelected()
        ' Two items selected at once are both removed, leaving B and spam for the Delete key to
        ' reduce to B.
        list.SetSelected(0, True)
        list.SetSelected(2, True)
        Press(dlg, "btnRemovePhrase")
        list.ClearSelected()
        list.SelectedIndex = 1
        Raise(list, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Press(dlg, "btnButton")
        Assert.Equal({"B"}, s.EmailAddressPhraseList)
    End Sub

    <Fact>
    Public Sub UrlListsAreAddedEditedAndRemoved()
        Dim s As New AppSettings With {.UseURLFilter = True}
        Dim dlg As Form = Open(s, 0)
        For Each side In {({"listBoxControlUseURL", "brnContainLink", "btnEditContainLink", "btnRemoveContainLink", Resources.AddURLWordWinInclude}),
                          ({"listBoxControlDoNotUSeURL", "btnAddNotContainURL", "btnEditDotContainURL", "btnRemoveDoNotContainURL", Resources.AddURLWordWinNotInclude})}
            Dim list = Find(dlg, side(0))
            ' The empty word is not added, so the list holds shop and forum.
            For Each word In {"shop", "", "forum"}
                Enter(word)
                Press(dlg, side(1))
            Next
            ' Edit and remove with nothing selected must open no dialog, since none is answered.
            Press(dlg, side(2))
            Press(dlg, side(3))
            list.SelectedIndex = 0
            Enter("cart")
            Press(dlg, side(2))
            ' Each side's word dialog shows the URL title and that side's description.
            Assert.Equal(Resources.AddURLWordWinTitle & "|" & side(4) & "|shop", shown)
            list.SelectedIndex = 1
            Press(dlg, side(3))
        Next
        Press(dlg, "btnButton")
        Assert.Equal({"cart"}, s.ContainOnlyURLList)
        Assert.Equal({"cart"}, s.DoNotContainURLList)
    End Sub

    <Fact>
    Public Sub HtmlRulesAreAddedEditedAndRemoved()
        Dim s As New AppSettings
        Dim dlg As Form = Open(s, 0)
        Dim view As ListView = Find(dlg, "listView1")
        For Each source In {"<b>", "<i>", "<u>"}
            Answer(Of dlgFindAndReplaceHtml)(Sub(f)
                                                 ' The surrounding spaces are trimmed, since the
                                                 ' later edit sees "<u>" without them.
                                                 Find(f, "memoEditHtmlToReplace").Text = " " & source & " "
                                                 Find(f, "memoEditReplaceBy").Text = "x"
                                                 Press(f, "btnOK")
                                             End Sub)
            Press(dlg, "btnAddFindReplaceHTML")
        Next
        Press(dlg, "btnEditFindReplaceHTML")
        view.Items(2).Selected = True
        Answer(Of dlgFindAndReplaceHtml)(Sub(f)
                                             shown = Find(f, "memoEditHtmlToReplace").Text & Find(f, "memoEditReplaceBy").Text & Find(f, "checkEditActive").Checked
                                             Find(f, "memoEditReplaceBy").Text = "y "
                                             Find(f, "checkEditActive").Checked = False
                                             Press(f, "btnOK")
                                         End Sub)
        Press(dlg, "btnEditFindReplaceHTML")
        ' A newly added rule is active, and the edit dialog opens with the rule's stored values.
        Assert.Equal("<u>xTrue", shown)
        view.Items(2).Selected = False
        view.Items(0).Selected = True
        view.Items(1).Selected = True
        Raise(view, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        ' The Delete key and the delete button together must leave only the edited rule, and
        ' neither may open a dialog, since none is answered.
        Press(dlg, "btnDeleteFindReplaceHTML")
        Press(dlg, "btnButton")
        Dim rule As HTMLSourceToReplace = Assert.Single(s.HTMLSourceListToReplacesList)
        ' The replacement "y " is stored trimmed, and the unchecked flag is kept.
        Assert.Equal("<u> y False", String.Join(" ", rule.TheHtmlSource, rule.ReplaceHTMLBy, rule.ItemIsActive))
    End Sub

    <Fact>
    Public Sub CheckBoxesEnableTheirGroups()
        Dim dlg As Form = Open(New AppSettings With {.UseProxyServer = True}, 0)
        For Each pair In {"checkEditUsePhrase groupBoxPhrase", "checkEditUseProxyServer groupBoxProxy", "checkEditURLFilter groupBoxURLFilter",
                          "checkEditEnablWebPageVisitDelay groupBoxTimeOut"}
            Dim names As String() = pair.Split(" "c)
            ' Only UseProxyServer was set, so only the proxy group starts enabled.
            Assert.Equal(names(1) = "groupBoxProxy", Find(dlg, names(1)).Enabled)
            Assert.Equal(Find(dlg, names(0)).Checked, Find(dlg, names(1)).Enabled)
            For Each value In {True, False}
                Find(dlg, names(0)).Checked = value
                Assert.Equal(value, Find(dlg, names(1)).Enabled)
            Next
        Next
        ' After the loop the phrase box is unchecked, and a control inside a disabled group
        ' reports Enabled as False.
        Assert.False(Find(dlg, "btnAddPhrase").Enabled)
    End Sub

    <Theory, InlineData(0, False, 50000), InlineData(1, True, 20000)>
    Public Sub OnlyTheStandardEditionShowsTheUpgradeAndCapsTheUrls(ByVal edition As Integer, ByVal upgrade As Boolean, ByVal urls As Integer)
        Dim dlg As Form = Open(New AppSettings With {.MaxinumURLToFound = 50000}, edition)
        ' Visible reads False for controls on a hidden tab page, so the upgrade page is shown
        ' first.
        Find(dlg, "xtraTabControl1").SelectedIndex = 3
        Assert.Equal({upgrade, upgrade}, {Find(dlg, "lblProUpgradeMSG").Visible, Find(dlg, "linkLabelUpgrade").Visible})
        ' Edition 1 brings the stored 50000 down to 20000, while edition 0 keeps it.
        Assert.Equal(urls, CInt(Find(dlg, "spinEditMaximunURLs").Value))
    End Sub
End Class
