''' <summary>
''' Settings dialog that copies an AppSettings object into its controls on Load and, when OK is
''' pressed, copies the controls back, rebuilds the phrase, URL and HTML rule lists, and writes
''' everything to an XML file. The Cancel button's DialogResult is set in the designer, so
''' cancelling skips SaveSettings and leaves the file untouched.
''' </summary>
Public Class dlgSettings
    ''' <summary>
    ''' Edition codes compared against APP_CURRENT_EDITION; only the standard value changes the
    ''' dialog's behaviour here.
    ''' </summary>
    Private Const EMAILADDRESSFINDER_TRIALDEMO As Integer = 0
    Private Const EMAILADDRESSFINDER_STANDARD As Integer = 1
    Private Const EMAILADDRESSFINDER_PROFESIONAL As Integer = 2
    ''' <summary>
    ''' Set once in the constructor and read in dlgSettings_Load to decide whether the upgrade
    ''' controls and the URL cap apply.
    ''' </summary>
    Private APP_CURRENT_EDITION As Integer
    ''' <summary>
    ''' Filled into the controls by LoadSettings; SaveSettings writes the edited values back into
    ''' this field before serializing it.
    ''' </summary>
    Public mySetting As AppSettings
    ''' <summary>
    ''' Stores its arguments only; the controls stay empty until the Load event runs LoadSettings.
    ''' </summary>
    Public Sub New(ByVal theSetting As AppSettings, ByVal application_current_Edition As Integer)
        MyBase.New()
        InitializeComponent()
        mySetting = theSetting
        APP_CURRENT_EDITION = application_current_Edition
    End Sub

    ''' <summary>
    ''' Enables or disables the phrase list together with all three of its buttons, so they cannot
    ''' be used while phrase filtering is off.
    ''' </summary>
    Private Sub checkEditUsePhrase_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkEditUsePhrase.CheckedChanged
        If checkEditUsePhrase.Checked = True Then
            groupBoxPhrase.Enabled = True
            btnAddPhrase.Enabled = True
            btnRemovePhrase.Enabled = True
            btnEditWordorPhrase.Enabled = True
        Else
            groupBoxPhrase.Enabled = False
            btnAddPhrase.Enabled = False
            btnEditWordorPhrase.Enabled = False
            btnRemovePhrase.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Order matters for the list boxes and list view: they are only appended to, so this assumes a
    ''' freshly built form with empty lists.
    ''' </summary>
    Private Sub LoadSettings()
        ' An exception at any step ends loading there, leaving the remaining controls at their
        ' designer values; the error is shown, so that OK is not pressed unawares over the stored
        ' settings.
        Try

            checkEditUsePhrase.Checked = mySetting.UseEmailAddressPhrases
            checkEditUseProxyServer.Checked = mySetting.UseProxyServer
            txtConnection.EditValue = mySetting.ProxyServerConnectionTimeOut
            checkEditEnablWebPageVisitDelay.Checked = mySetting.EnableWebPageVisitCustomDelayInSec
            txtCustomDelay.Text = mySetting.WebPageVisitCustomDelayInSec.ToString
            spinEditMaxThreads.EditValue = mySetting.MaxThreads
            spinEditMaximunURLs.EditValue = mySetting.MaxinumURLToFound
            txtSearchDuration.Text = mySetting.MaximunMinutes.ToString
            txtProxyPort.EditValue = mySetting.ProxyServerPort
            txtProxyServer.EditValue = mySetting.ProxyServerName
            txtProxyUserName.EditValue = mySetting.ProxySertverUserName
            checkEditURLFilter.Checked = mySetting.UseURLFilter
            checkEditEnableAutoSave.Checked = mySetting.AutoSave
            checkEditCombineStrings.Checked = mySetting.CombinePlusSign
            ' The stored frequency is used directly as the index of one of the six radio items,
            ' and SaveSettings stores SelectedIndex back, so the saved value is a position, not a
            ' time.
            radioGroupAutoSaveFrequency.SelectedIndex = mySetting.AutoSaveFreqency
            checkEditTranslate64bit.Checked = mySetting.Translate64Bits
            ' True selects the first radio item, the contain-only list; SaveSettings uses the same
            ' 0 and 1 mapping in reverse.
            If mySetting.UseContainOnlyURL = True Then
                radioGroupSearchOptions.SelectedIndex = 0
            Else
                radioGroupSearchOptions.SelectedIndex = 1
            End If


            For Each str As String In mySetting.ContainOnlyURLList
                listBoxControlUseURL.Items.Add(str)
            Next
            For Each str As String In mySetting.DoNotContainURLList
                listBoxControlDoNotUSeURL.Items.Add(str)
            Next
            For Each str As String In mySetting.EmailAddressPhraseList
                listEmailPhrase.Items.Add(str)
            Next
            ' Each rule becomes one row: column 0 holds the HTML to find, column 1 its
            ' replacement, and the checkbox its active flag; SaveSettings reads the same positions
            ' back.
            For i As Integer = 0 To mySetting.HTMLSourceListToReplacesList.Length - 1
                Dim item1 As ListViewItem = Me.listView1.Items.Add(mySetting.HTMLSourceListToReplacesList(i).TheHtmlSource)
                item1.SubItems.Add(mySetting.HTMLSourceListToReplacesList(i).ReplaceHTMLBy)
                item1.Checked = mySetting.HTMLSourceListToReplacesList(i).ItemIsActive
            Next
            ' Called directly because setting Checked to the value it already has does not raise
            ' CheckedChanged, so the phrase controls would otherwise keep their designer enabled
            ' state.
            checkEditUsePhrase_CheckedChanged(Nothing, Nothing)
            ' Decrypted last, with the key from the application settings, using the same key that
            ' SaveSettings passes to Encrypt.
            txtPassword.EditValue = QUARITIX.Crypto.QUARITIXStringAndFileCrypto.Decrypt(mySetting.ProxySertverPassword, Global.EmailAddressFinder.Properties.Settings.Default.SettingsPasswordPass)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.ProductName, MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' True once the file is written; on an error it shows the error, puts mySetting back as it was
    ''' and returns False.
    ''' </summary>
    Private Function SaveSettings() As Boolean
        Dim configFileStream As System.IO.TextWriter = Nothing
        Dim before As New System.IO.StringWriter
        Call New Xml.Serialization.XmlSerializer(GetType(AppSettings)).Serialize(before, mySetting)
        Try
            ' mySetting is changed field by field; if a later parse throws, the Catch puts back the
            ' copy taken above, so nothing stays changed in memory, and the XML file is not written.
            mySetting.UseEmailAddressPhrases = checkEditUsePhrase.Checked
            mySetting.UseProxyServer = checkEditUseProxyServer.Checked
            ' An empty timeout leaves the previous value in place; non-numeric text makes
            ' Int32.Parse throw, which lands in the Catch below.
            If txtConnection.EditValue.ToString <> String.Empty Then
                mySetting.ProxyServerConnectionTimeOut = Int32.Parse(txtConnection.Text)
            End If
            If txtPassword.Text Is Nothing Then txtPassword.Text = ""
            ' The password is stored only in encrypted form; an empty box is encrypted as an empty
            ' string rather than skipped.
            mySetting.ProxySertverPassword = QUARITIX.Crypto.QUARITIXStringAndFileCrypto.Encrypt(txtPassword.Text, Global.EmailAddressFinder.Properties.Settings.Default.SettingsPasswordPass)
            If txtProxyPort.EditValue.ToString <> String.Empty Then
                mySetting.ProxyServerPort = Int32.Parse(txtProxyPort.Text)
            End If
            mySetting.ProxyServerName = txtProxyServer.Text
            mySetting.ProxySertverUserName = txtProxyUserName.Text
            mySetting.UseURLFilter = checkEditURLFilter.Checked
            mySetting.MaxThreads = Int32.Parse(spinEditMaxThreads.EditValue.ToString)
            mySetting.MaxinumURLToFound = Int32.Parse(spinEditMaximunURLs.EditValue.ToString)
            mySetting.MaximunMinutes = Int32.Parse(txtSearchDuration.Text)
            mySetting.EnableWebPageVisitCustomDelayInSec = checkEditEnablWebPageVisitDelay.Checked
            ' No emptiness check here, so an empty delay box throws and stops the save at this
            ' point.
            mySetting.WebPageVisitCustomDelayInSec = Int32.Parse(txtCustomDelay.Text)
            mySetting.AutoSave = checkEditEnableAutoSave.Checked
            mySetting.CombinePlusSign = checkEditCombineStrings.Checked
            mySetting.AutoSaveFreqency = radioGroupAutoSaveFrequency.SelectedIndex
            mySetting.Translate64Bits = checkEditTranslate64bit.Checked
            If radioGroupSearchOptions.SelectedIndex = 0 Then
                mySetting.UseContainOnlyURL = True
            Else
                mySetting.UseContainOnlyURL = False
            End If


            ' Each list is cleared and rebuilt from its list box, so the list box contents fully
            ' replace what was stored, including removals.
            mySetting.EmailAddressPhraseList.Clear()
            For s As Integer = 0 To listEmailPhrase.Items.Count - 1
                mySetting.EmailAddressPhraseList.Add(listEmailPhrase.GetItemValue(s))
            Next


            mySetting.ContainOnlyURLList.Clear()
            For s As Integer = 0 To listBoxControlUseURL.Items.Count - 1
                mySetting.ContainOnlyURLList.Add(listBoxControlUseURL.GetItemValue(s))
            Next

            mySetting.DoNotContainURLList.Clear()
            For s As Integer = 0 To listBoxControlDoNotUSeURL.Items.Count - 1
                mySetting.DoNotContainURLList.Add(listBoxControlDoNotUSeURL.GetItemValue(s))
            Next

            ' The HTML rules are rebuilt the same way, reading the column and checkbox positions
            ' that LoadSettings wrote.
            mySetting.ClearHtmlToReplace()
            For Each theitem As ListViewItem In Me.listView1.Items
                mySetting.AddHTMlToReplaceBY(New HTMLSourceToReplace(theitem.SubItems(0).Text, theitem.SubItems(1).Text, theitem.Checked))
            Next

            ' The file sits in the parent of the user application data folder, so its path does
            ' not include that folder's version segment.
            Dim fileName As String = Application.UserAppDataPath & "\..\" & "EmailAddressFinderSettings.xml"
            Dim serializer As Xml.Serialization.XmlSerializer = New Xml.Serialization.XmlSerializer(GetType(AppSettings))
            configFileStream = New System.IO.StreamWriter(fileName)
            serializer.Serialize(configFileStream, mySetting)
            configFileStream.Close()
            Return True
        Catch ex As Exception
            If configFileStream IsNot Nothing Then configFileStream.Close()
            Dim old As Object = New Xml.Serialization.XmlSerializer(GetType(AppSettings)).Deserialize(New System.IO.StringReader(before.ToString))
            For Each p As Reflection.PropertyInfo In GetType(AppSettings).GetProperties()
                p.SetValue(mySetting, p.GetValue(old))
            Next
            MessageBox.Show(Me, ex.Message, Me.ProductName, MessageBoxButtons.OK)
            Return False
        Finally
            If configFileStream IsNot Nothing Then configFileStream.Close()
        End Try
    End Function

    ''' <summary>
    ''' The proxy fields are editable only while the proxy checkbox is ticked.
    ''' </summary>
    Private Sub checkEditUseProxyServer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkEditUseProxyServer.CheckedChanged
        If checkEditUseProxyServer.Checked = True Then
            groupBoxProxy.Enabled = True
        Else
            groupBoxProxy.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Input that is empty or only whitespace is ignored; otherwise the text is added exactly as
    ''' typed, without trimming.
    ''' </summary>
    Private Sub btnAddPhrase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPhrase.Click
        Dim frm As New AddPhrasesToExclude
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If frm.txtWordOrPhrase.Text.Trim <> String.Empty Then
                listEmailPhrase.Items.Add(frm.txtWordOrPhrase.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selected index is captured before the edit dialog opens so the edited text replaces the
    ''' same row; with no row selected nothing happens.
    ''' </summary>
    Private Sub btnEditWordorPhrase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditWordorPhrase.Click
        If listEmailPhrase.SelectedIndex >= 0 Then
            Dim itemIndex As Integer = listEmailPhrase.SelectedIndex
            Dim frm As New AddPhrasesToExclude
            frm.txtWordOrPhrase.Text = listEmailPhrase.SelectedValue.ToString()
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.txtWordOrPhrase.Text.Trim <> String.Empty Then
                    listEmailPhrase.SetItemValue(frm.txtWordOrPhrase.EditValue, itemIndex)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes every selected phrase, since the list allows extended multi-selection.
    ''' </summary>
    Private Sub btnRemovePhrase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemovePhrase.Click
        If listEmailPhrase.Items.Count > 0 Then
            ' Copies the selected indices into an array first because removing items changes
            ' SelectedIndices; with nothing selected the array is sized 0 To -1 and the loop does
            ' nothing.
            Dim SelectedItem(0 To listEmailPhrase.SelectedIndices.Count - 1) As Integer
            listEmailPhrase.SelectedIndices.CopyTo(SelectedItem, 0)

            ' Walks the indices from last to first: with indices 1 and 3 selected, 3 is removed
            ' before 1; removing 1 first would shift the old item 3 to index 2 and the wrong item
            ' would go.
            For i As Integer = SelectedItem.Length - 1 To 0 Step -1
                listEmailPhrase.Items.RemoveAt(SelectedItem(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' The dialog closes with OK only once SaveSettings has written the file; after a failed save,
    ''' which SaveSettings shows, it stays open for the value to be put right.
    ''' </summary>
    Private Sub btnButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnButton.Click
        If Not SaveSettings() Then Return
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The upgrade controls and the 20000 URL cap are applied after LoadSettings has already put
    ''' the stored maximum into the spin editor.
    ''' </summary>
    Private Sub dlgSettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadSettings()
        If APP_CURRENT_EDITION = EMAILADDRESSFINDER_STANDARD Then
            lblProUpgradeMSG.Visible = True
            linkLabelUpgrade.Visible = True
            spinEditMaximunURLs.Properties.MaxValue = 20000
        End If
    End Sub

    ''' <summary>
    ''' Double-click and the Enter key reuse the edit handler, and Delete reuses the remove handler;
    ''' Nothing is passed because those handlers do not read their arguments.
    ''' </summary>
    Private Sub listEmailPhrase_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles listEmailPhrase.DoubleClick
        btnEditWordorPhrase_Click(Nothing, Nothing)
    End Sub

    Private Sub listEmailPhrase_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles listEmailPhrase.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnEditWordorPhrase_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Delete Then
            btnRemovePhrase_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the proxy server box saves and closes the dialog just as OK does.
    ''' </summary>
    Private Sub txtProxyServer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtProxyServer.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnButton_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Reuses the phrase entry dialog with a URL title and the include description; the same
    ''' empty-input rule as for phrases applies.
    ''' </summary>
    Private Sub brnContainLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles brnContainLink.Click
        Dim frm As New AddPhrasesToExclude
        frm.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinTitle
        frm.labelDescription.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinInclude
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If frm.txtWordOrPhrase.Text.Trim <> String.Empty Then
                listBoxControlUseURL.Items.Add(frm.txtWordOrPhrase.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the include case but with the exclude description, adding to the do-not-contain
    ''' list.
    ''' </summary>
    Private Sub btnAddNotContainURL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddNotContainURL.Click
        Dim frm As New AddPhrasesToExclude
        frm.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinTitle
        frm.labelDescription.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinNotInclude
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If frm.txtWordOrPhrase.Text.Trim <> String.Empty Then
                listBoxControlDoNotUSeURL.Items.Add(frm.txtWordOrPhrase.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the selected entry in place, with the index captured before the dialog opens, as in
    ''' the phrase editor; with no entry selected nothing happens.
    ''' </summary>
    Private Sub btnEditContainLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditContainLink.Click
        If listBoxControlUseURL.SelectedIndex >= 0 Then
            Dim itemIndex As Integer = listBoxControlUseURL.SelectedIndex
            Dim frm As New AddPhrasesToExclude
            frm.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinTitle
            frm.labelDescription.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinInclude
            frm.txtWordOrPhrase.Text = listBoxControlUseURL.SelectedValue.ToString()
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.txtWordOrPhrase.Text.Trim <> String.Empty Then
                    listBoxControlUseURL.SetItemValue(frm.txtWordOrPhrase.EditValue, itemIndex)
                End If
            End If
        End If
    End Sub

    Private Sub btnEditDotContainURL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditDotContainURL.Click
        If listBoxControlDoNotUSeURL.SelectedIndex >= 0 Then
            Dim itemIndex As Integer = listBoxControlDoNotUSeURL.SelectedIndex
            Dim frm As New AddPhrasesToExclude
            frm.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinTitle
            frm.labelDescription.Text = Global.EmailAddressFinder.Properties.Resources.AddURLWordWinNotInclude
            frm.txtWordOrPhrase.Text = listBoxControlDoNotUSeURL.SelectedValue.ToString()
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.txtWordOrPhrase.Text.Trim <> String.Empty Then
                    listBoxControlDoNotUSeURL.SetItemValue(frm.txtWordOrPhrase.EditValue, itemIndex)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes only the single SelectedIndex, unlike the phrase list, which removes every selected
    ''' item; with none selected nothing happens.
    ''' </summary>
    Private Sub btnRemoveContainLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveContainLink.Click
        If listBoxControlUseURL.SelectedIndex >= 0 Then
            listBoxControlUseURL.Items.RemoveAt(listBoxControlUseURL.SelectedIndex)
        End If
    End Sub

    Private Sub btnRemoveDoNotContainURL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveDoNotContainURL.Click
        If listBoxControlDoNotUSeURL.SelectedIndex >= 0 Then
            listBoxControlDoNotUSeURL.Items.RemoveAt(listBoxControlDoNotUSeURL.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' The whole URL filter group, both lists and the radio choice, is usable only while the filter
    ''' checkbox is ticked.
    ''' </summary>
    Private Sub checkEditURLFilter_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkEditURLFilter.CheckedChanged
        If checkEditURLFilter.Checked = True Then
            groupBoxURLFilter.Enabled = True
        Else
            groupBoxURLFilter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The delay box is editable only while the custom delay checkbox is ticked.
    ''' </summary>
    Private Sub checkEditEnablWebPageVisitDelay_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkEditEnablWebPageVisitDelay.CheckedChanged
        If checkEditEnablWebPageVisitDelay.Checked Then
            groupBoxTimeOut.Enabled = True
        Else
            groupBoxTimeOut.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Passes the ApplicationBuyNow resource string to Process.Start, which hands it to the shell
    ''' to open.
    ''' </summary>
    Private Sub linkLabelUpgrade_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles linkLabelUpgrade.LinkClicked
        System.Diagnostics.Process.Start(Global.EmailAddressFinder.Properties.Resources.ApplicationBuyNow)
    End Sub

    ''' <summary>
    ''' Edits only the first selected row, and nothing with none selected; both texts are trimmed
    ''' when written back, and the active flag is taken from the dialog's checkbox.
    ''' </summary>
    Private Sub btnEditFindReplaceHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditFindReplaceHTML.Click
        If listView1.SelectedItems.Count = 0 Then Return
        Dim itemIndex As Integer = listView1.SelectedItems.Item(0).Index
        Dim htmlSource As String = listView1.Items(itemIndex).SubItems(0).Text
        Dim htmlReplaceBy As String = listView1.Items(itemIndex).SubItems(1).Text
        Dim isActive As Boolean = listView1.Items(itemIndex).Checked
        Dim frm As New dlgFindAndReplaceHtml(isActive, htmlSource, htmlReplaceBy)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            listView1.Items(itemIndex).SubItems(0).Text = frm.memoEditHtmlToReplace.Text.Trim()
            listView1.Items(itemIndex).SubItems(1).Text = frm.memoEditReplaceBy.Text.Trim
            listView1.Items(itemIndex).Checked = frm.checkEditActive.Checked
        End If
    End Sub

    ''' <summary>
    ''' A new rule starts with the active flag set and both texts empty; the entered texts are
    ''' trimmed before the row is added.
    ''' </summary>
    Private Sub btnAddFindReplaceHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddFindReplaceHTML.Click
        Dim frm As New dlgFindAndReplaceHtml(True, Nothing, Nothing)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim htmlSource As String = frm.memoEditHtmlToReplace.Text.Trim
            Dim htmlReplaceBy As String = frm.memoEditReplaceBy.Text.Trim
            Dim item1 As ListViewItem = Me.listView1.Items.Add(htmlSource)
            item1.SubItems.Add(htmlReplaceBy)
            item1.Checked = frm.checkEditActive.Checked
        End If
    End Sub

    Private Sub btnDeleteFindReplaceHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteFindReplaceHTML.Click
        ' With nothing selected, reading item 0 throws and the empty Catch turns the button press
        ' into a no-op.
        Try
            Dim itemIndex As Integer = listView1.SelectedItems.Item(0).Index
            For Each item As ListViewItem In listView1.SelectedItems
                item.Remove()
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Delete triggers removal only when the list has at least one row; the delete handler itself
    ''' decides what is selected.
    ''' </summary>
    Private Sub listView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles listView1.KeyDown
        If listView1.Items.Count > 0 AndAlso e.KeyCode = Keys.Delete Then
            btnDeleteFindReplaceHTML_Click(Nothing, Nothing)
        End If
    End Sub
End Class
