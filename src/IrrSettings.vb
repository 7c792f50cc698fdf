''' <summary>
''' Lets the user view and change the program's saved server, head office, scan and computer
''' settings, and passes them to the main form. Load reloads My.Settings and fills the controls. The
''' two server buttons browse the network and keep only the host part of the chosen path. Choosing a
''' head office in ComboBoxDB fills default servers, database file, logo and colour, and saves at
''' once. Save writes the remaining fields and copies servers, computer name, item count and logo
''' onto IrrMainForm, so My.Settings and IrrMainForm are the state that all handlers share.
''' </summary>
Public Class IrrSettings

    ''' <summary>
    ''' Leaving without usable servers sets the main form's StrState to "Shutdown" and does not
    ''' close this form; only the other branch calls Me.Close.
    ''' </summary>
    Private Sub ButCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButCancel.Click
        ' A server counts as missing if its box is empty or its setting is still "NotSet". The
        ' server buttons write ServerName and ServerNameDB in memory, so a host picked there
        ' passes even before Save.
        If txtServerName.Text = "" Or My.Settings.ServerName = "NotSet" Or txtServerNameDb.Text = "" Or My.Settings.ServerNameDB = "NotSet" Then
            MessageBox.Show("Server/s not selected. Program will now close.", "Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            IrrMainForm.StrState = "Shutdown"
            IrrMainForm.tssInfo2.Text = "Ready to scan."
        Else : IrrMainForm.tssInfo2.Text = "Ready to scan."
            Me.Close()
        End If

    End Sub

    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click
        ' If the check fails, nothing is written and the form stays open with focus on the file
        ' server box.
        If txtServerName.Text = "" Or txtServerNameDb.Text = "" Or ComboBoxDB.Text = "" Then
            MessageBox.Show("Server or Head Office not selected. Please select before running any scans.", "Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtServerName.Focus()
        Else

            ' An empty computer name is stored as "NotSet", so the next Load falls back to
            ' My.Computer.Name.
            If Not txtComputerName.Text = "" Then : My.Settings("ComputerName") = txtComputerName.Text
            Else : My.Settings("ComputerName") = "NotSet"
            End If
            If Not txtServerName.Text = "" Then : My.Settings("ServerName") = txtServerName.Text
            End If
            If Not txtServerNameDb.Text = "" Then : My.Settings("ServerNameDB") = txtServerNameDb.Text
            End If
            ' An empty or non-numeric item count or scan timer keeps the previously saved value.
            If IsNumeric(txtItemAmount.Text) Then : My.Settings("ItemAmount") = CInt(txtItemAmount.Text)
            End If
            If IsNumeric(txtScanTimer.Text) Then : My.Settings("ScanTimer") = CInt(txtScanTimer.Text)
            End If

            'Headoffice - for exe/database name uses
            If Not ComboBoxDB.Text = "" Then
                ' StoreChain keeps the selected item, which Load uses to reselect the head office.
                My.Settings("StoreChain") = ComboBoxDB.SelectedItem

                ' Each of the three known chains gets the same logo, colour and database file as
                ' in the selection handler. Any other text leaves the earlier ImageCol and
                ' FileNameDB in place.
                If ComboBoxDB.Text = "Peltevo" Then
                    SetLogo.Image = My.Resources.crelogo
                    SetLogo.BackColor = Color.White
                    My.Settings.ImageCol = Color.White
                    My.Settings.FileNameDB = "Trader.FDB"
                    ComboBoxDBFile.SelectedItem = My.Settings.FileNameDB

                ElseIf ComboBoxDB.Text = "MELVILIA" Then
                    SetLogo.Image = My.Resources.Dmflogo
                    SetLogo.BackColor = Color.FromArgb(31, 25, 25)
                    My.Settings.ImageCol = Color.FromArgb(31, 25, 25)
                    My.Settings.FileNameDB = "TraderMELVILIA.FDB"
                    ComboBoxDBFile.SelectedItem = My.Settings.FileNameDB

                ElseIf ComboBoxDB.Text = "ART" Then
                    SetLogo.Image = My.Resources.artlogo
                    SetLogo.BackColor = Color.FromArgb(241, 248, 164)
                    My.Settings.ImageCol = Color.FromArgb(241, 248, 164)
                    My.Settings.FileNameDB = "TraderART.FDB"
                    ComboBoxDBFile.SelectedItem = My.Settings.FileNameDB

                End If
            Else : My.Settings("StoreChain") = "NotSet"
            End If

            My.Settings("CombineLines") = chkCombine.Checked

            ' Saving comes first so that the main form's labels below read the values just stored.
            My.Settings.Save()
            IrrMainForm.lblServer.Text = My.Settings.ServerName
            IrrMainForm.lblServerDB.Text = My.Settings.ServerNameDB
            IrrMainForm.lblComputer.Text = My.Settings.ComputerName

            IrrMainForm.IntItemCount = My.Settings.ItemAmount
            IrrMainForm.PicLogo.BackColor = My.Settings.ImageCol
            ' Only the colour is kept in settings; the main form's image is copied from this
            ' form's picture box.
            IrrMainForm.PicLogo.Image = SetLogo.Image

            IrrMainForm.tssInfo2.Text = "Ready to scan."

            Me.Close()

        End If

    End Sub
    Private Sub IrrSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The designer's chkCombine.Checked = True raises CheckedChanged, which overwrites
        ' CombineLines in memory. Reload puts back the saved values before anything below saves.
        My.Settings.Reload()
        ' Setting SelectedItem raises SelectedValueChanged, which fills the server boxes with the
        ' chain's defaults and saves. This line runs before the saved server names below, so those
        ' names replace the defaults.
        If Not My.Settings.StoreChain = "NotSet" Then : ComboBoxDB.SelectedItem = My.Settings.StoreChain
        End If
        If Not My.Settings.ComputerName = "NotSet" Then
            txtComputerName.Text = My.Settings.ComputerName
        Else : txtComputerName.Text = My.Computer.Name
        End If

        If Not My.Settings.ServerName = "NotSet" Then : txtServerName.Text = My.Settings.ServerName
        End If
        If Not My.Settings.ServerNameDB = "NotSet" Then : txtServerNameDb.Text = My.Settings.ServerNameDB
        End If
        ' The setting values are turned into text by implicit conversion when assigned.
        txtItemAmount.Text = My.Settings("ItemAmount")
        txtScanTimer.Text = My.Settings("ScanTimer")
        ' Focus goes to the file server box only when no file server is known yet.
        If txtServerName.Text = "" Then
            txtServerName.Focus()
        End If
        ' If no chain is saved, ComboBoxDB still shows its designer text "Peltevo", so the
        ' Peltevo logo and file are used.
        If ComboBoxDB.Text = "Peltevo" Then
            SetLogo.Image = My.Resources.crelogo
            SetLogo.BackColor = Color.White
            ComboBoxDBFile.SelectedItem = "Trader.FDB"

        ElseIf ComboBoxDB.Text = "MELVILIA" Then
            SetLogo.Image = My.Resources.Dmflogo
            SetLogo.BackColor = Color.FromArgb(31, 25, 25)
            ComboBoxDBFile.SelectedItem = "TraderMELVILIA.FDB"

        ElseIf ComboBoxDB.Text = "ART" Then
            SetLogo.Image = My.Resources.artlogo
            SetLogo.BackColor = Color.FromArgb(241, 248, 164)
            ComboBoxDBFile.SelectedItem = "TraderART.FDB"

        Else : SetLogo.Image = Nothing
            SetLogo.BackColor = Color.White
        End If
        ' Assigning Checked raises CheckedChanged, which writes the same value back to
        ' CombineLines.
        chkCombine.Checked = CBool(My.Settings("CombineLines"))


    End Sub

    Private Sub ButServerSelect_Click(sender As Object, e As EventArgs) Handles ButServerSelect.Click

        Dim StrServerName As String
        Dim oFolderBrowserDialog As New FolderBrowserDialog

        ' The dialog is disposed straight after use. The full path is shown only until it is cut
        ' down to the host below.
        txtServerName.Text = GetNetworkFolders(oFolderBrowserDialog)
        oFolderBrowserDialog.Dispose()

        If Not txtServerName.Text = "" Then
            StrServerName = Replace(txtServerName.Text, "\\", "")
            ' The path is cut at its first backslash, if any, so only the host is kept. For example,
            ' "\\srv\share\dir" becomes "srv\share\dir", then "srv", and then "\\srv".
            StrServerName = Split(StrServerName, "\")(0)
            StrServerName = "\\" & StrServerName
            txtServerName.Text = StrServerName
            ' This is written to settings in memory only. It reaches disk on a later
            ' My.Settings.Save, such as the one in Save or in the head office handler.
            My.Settings("ServerName") = txtServerName.Text
        Else : MessageBox.Show("File server not selected. Please try again.", "Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If

    End Sub
    ''' <summary>
    ''' Works the same way as the file server button, but for the database server and ServerNameDB.
    ''' </summary>
    Private Sub ButServerSelectDb_Click(sender As Object, e As EventArgs) Handles ButServerSelectDb.Click
        Dim StrServerName As String
        Dim oFolderBrowserDialog As New FolderBrowserDialog

        txtServerNameDb.Text = GetNetworkFolders(oFolderBrowserDialog)
        oFolderBrowserDialog.Dispose()

        If Not txtServerNameDb.Text = "" Then
            StrServerName = Replace(txtServerNameDb.Text, "\\", "")
            StrServerName = Split(StrServerName, "\")(0)
            StrServerName = "\\" & StrServerName
            txtServerNameDb.Text = StrServerName
            My.Settings("ServerNameDB") = txtServerNameDb.Text
        Else : MessageBox.Show("Database server not selected. Please try again.", "Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If

    End Sub
    ''' <summary>
    ''' Each known chain sets default file and database servers, the database file, and the logo and
    ''' colour on both forms. It then saves at once, so the choice persists even if the form is
    ''' cancelled.
    ''' </summary>
    Private Sub ComboBoxDB_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBoxDB.SelectedValueChanged

        If ComboBoxDB.SelectedItem = "Peltevo" Then
            txtServerName.Text = "\\fileserver.example"
            txtServerNameDb.Text = "\\dbserver1.example"
            ComboBoxDBFile.SelectedItem = "Trader.FDB"
            SetLogo.Image = My.Resources.crelogo
            IrrMainForm.PicLogo.Image = My.Resources.crelogo
            SetLogo.BackColor = Color.White
            IrrMainForm.PicLogo.BackColor = Color.White
            My.Settings.ImageCol = SetLogo.BackColor
            ' FileNameDB is read from the file combo's text after its item was set, so it matches
            ' the chosen file name only if that item is in the list.
            My.Settings.FileNameDB = ComboBoxDBFile.Text
            My.Settings.Save()

        ElseIf ComboBoxDB.SelectedItem = "MELVILIA" Then
            txtServerName.Text = "\\fileserver.example"
            txtServerNameDb.Text = "\\dbserver2.example"
            ComboBoxDBFile.SelectedItem = "TraderMELVILIA.FDB"
            SetLogo.Image = My.Resources.Dmflogo
            IrrMainForm.PicLogo.Image = My.Resources.Dmflogo
            SetLogo.BackColor = Color.FromArgb(31, 25, 25)
            IrrMainForm.PicLogo.BackColor = Color.FromArgb(31, 25, 25)
            My.Settings.ImageCol = SetLogo.BackColor
            My.Settings.FileNameDB = ComboBoxDBFile.Text
            My.Settings.Save()


        ElseIf ComboBoxDB.SelectedItem = "ART" Then
            txtServerName.Text = "\\fileserver.example"
            txtServerNameDb.Text = "\\dbserver3.example"
            ComboBoxDBFile.SelectedItem = "TraderART.FDB"
            SetLogo.Image = My.Resources.artlogo
            IrrMainForm.PicLogo.Image = My.Resources.artlogo
            SetLogo.BackColor = Color.FromArgb(241, 248, 164)
            IrrMainForm.PicLogo.BackColor = Color.FromArgb(241, 248, 164)
            My.Settings.ImageCol = SetLogo.BackColor
            My.Settings.FileNameDB = ComboBoxDBFile.Text
            My.Settings.Save()
        Else
            ' Any other entry clears the head office and logo, resets the colour to white, saves,
            ' and returns focus to the combo.
            MessageBox.Show("Not a valid selection, please select correct Head Office system.", "Error",
           MessageBoxButtons.OK,
           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ComboBoxDB.Text = ""
            SetLogo.Image = Nothing
            SetLogo.BackColor = Color.White
            My.Settings.ImageCol = SetLogo.BackColor
            My.Settings.Save()
            ComboBoxDB.Select()
        End If
    End Sub
    ''' <summary>
    ''' Shared, so the caller creates and disposes the dialog. The result is the raw selected path,
    ''' or "" on cancel.
    ''' </summary>
    Public Shared Function GetNetworkFolders(ByVal oFolderBrowserDialog As FolderBrowserDialog) As String

        ' The root folder of the FolderBrowserDialog is the Desktop by default.
        ' It is kept in the private field rootFolder, so it is set through reflection.
        ' 18 is the shell's network neighbourhood folder, which has no name in
        ' Environment.SpecialFolder; opening there lets us browse the whole
        ' network neighbourhood of available shares.

        Dim oType As Type = oFolderBrowserDialog.GetType
        Dim oFieldInfo As Reflection.FieldInfo

        oFieldInfo = oType.GetField("rootFolder", Reflection.BindingFlags.Instance _
         Or Reflection.BindingFlags.NonPublic)
        ' The root is set before ShowDialog so the dialog opens there.
        oFieldInfo.SetValue(oFolderBrowserDialog, CType(18, Environment.SpecialFolder))

        If oFolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Return oFolderBrowserDialog.SelectedPath

        Else

            ' Return an empty string if no folder was selected.
            Return ""

        End If

    End Function

    ''' <summary>
    ''' Each toggle updates the setting in memory only. It is persisted by Save, and Load's Reload
    ''' discards unsaved toggles.
    ''' </summary>
    Private Sub chkCombine_CheckedChanged(sender As Object, e As EventArgs) Handles chkCombine.CheckedChanged
        My.Settings("CombineLines") = chkCombine.Checked
    End Sub
End Class
