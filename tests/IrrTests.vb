''' <summary>
''' Tests of what IRR's settings dialog and main window do, through IrrSettings and the default
''' instance IrrMainForm, with the real My.Settings reset before each test. A timer closes every
''' "Error" box and counts it.
''' </summary>
Public Class IrrTests
    Implements IDisposable

    ''' <summary>
    ''' Polls every 100 ms, so a shown form titled "Error" is closed and counted even while a modal
    ''' loop inside Show, ShowDialog or PerformClick holds the test thread; without it such a box
    ''' would block the test.
    ''' </summary>
    Private ReadOnly ErrorCloser As New Timer With {.Interval = 100}
    Private Errors As Integer

    Public Sub New()
        For Each p As Configuration.SettingsProperty In My.Settings.Properties
            ' Each setting is set back to its declared default by converting the stored default
            ' string with its type's converter, so every test starts from the same values, for
            ' example ComputerName as "NotSet".
            My.Settings(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(p.DefaultValue)
        Next
        ' This goes through the MySettings Save override, which writes every property, so a later
        ' Reload reads these defaults rather than values left by an earlier test.
        My.Settings.Save()
        ' Clearing the default instance makes the next access to IrrMainForm build a fresh window,
        ' so StrState, labels and IntItemCount start unset.
        My.MyProject.Forms.IrrMainForm = Nothing
        AddHandler ErrorCloser.Tick, Sub() CloseOpenForm("Error", Sub(f) Errors += 1)
        ErrorCloser.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ErrorCloser.Dispose()
        ' ToArray takes a copy first, because disposing a form removes it from
        ' Application.OpenForms while the loop would still be walking it.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
    End Sub

    ' Closes the shown form titled title, after act has seen it; True when there was one.
    Private Shared Function CloseOpenForm(title As String, act As Action(Of Form)) As Boolean
        For Each f As Form In Application.OpenForms
            ' Only visible forms match, so a dialog that is already closed is skipped.
            If f.Visible AndAlso f.Text = title Then
                act(f)
                f.Close()
                ' The method returns after the first match, so each tick closes at most one form
                ' and never keeps walking OpenForms after Close has changed it.
                Return True
            End If
        Next
        Return False
    End Function

    Private Shared Sub SaveServers()
        ' With both servers set to something other than "NotSet", Load does not open the dialog
        ' and Cancel takes the plain close path.
        My.Settings.ServerName = "\\files"
        My.Settings.ServerNameDB = "\\db"
        My.Settings.Save()
    End Sub

    Private Shared Function OpenDialog() As IrrSettings
        Dim dialog As New IrrSettings
        ' Show is used rather than ShowDialog so the test keeps control and can set fields and
        ' click buttons on the open dialog.
        dialog.Show()
        Return dialog
    End Function

    <Fact>
    Public Sub DialogShowsSavedSettingsAndTheMachineNameForNotSet()
        SaveServers()
        My.Settings.StoreChain = "ART"
        My.Settings.ItemAmount = 5
        My.Settings.ScanTimer = 7
        My.Settings.CombineLines = False
        My.Settings.Save()

        Dim dialog = OpenDialog()

        Assert.Equal("ART", dialog.ComboBoxDB.Text)
        Assert.Equal(Environment.MachineName, dialog.txtComputerName.Text)
        Assert.Equal("\\files", dialog.txtServerName.Text)
        Assert.Equal("\\db", dialog.txtServerNameDb.Text)
        Assert.Equal("5", dialog.txtItemAmount.Text)
        Assert.Equal("7", dialog.txtScanTimer.Text)
        Assert.Equal("TraderART.FDB", dialog.ComboBoxDBFile.Text)
        Assert.Equal(Color.FromArgb(241, 248, 164), dialog.SetLogo.BackColor)
        Assert.False(dialog.chkCombine.Checked)
        Assert.Equal(0, Errors)
    End Sub

    <Fact>
    Public Sub PickingAChainFillsItsDefaultsAndSavesItsColourAndFile()
        Dim dialog = OpenDialog()
        ' The asserts on main.PicLogo show that the dialog writes to this same default instance.
        Dim main = My.MyProject.Forms.IrrMainForm
        Dim chains = {("ART", "\\dbserver3.example", "TraderART.FDB", Color.FromArgb(241, 248, 164)),
                      ("MELVILIA", "\\dbserver2.example", "TraderMELVILIA.FDB", Color.FromArgb(31, 25, 25)),
                      ("Peltevo", "\\dbserver1.example", "Trader.FDB", Color.White)}
        For Each chain In chains
            dialog.ComboBoxDB.SelectedItem = chain.Item1
            Assert.Equal("\\fileserver.example", dialog.txtServerName.Text)
            Assert.Equal(chain.Item2, dialog.txtServerNameDb.Text)
            Assert.Equal(chain.Item3, dialog.ComboBoxDBFile.Text)
            Assert.Equal(chain.Item4, dialog.SetLogo.BackColor)
            Assert.Equal(chain.Item4, main.PicLogo.BackColor)
            ' Reload rereads the stored values, so the checks cover what was saved. Colours are
            ' compared by ToArgb because a reloaded Color does not Equal a named one such as
            ' Color.White.
            My.Settings.Reload()
            Assert.Equal(chain.Item3, My.Settings.FileNameDB)
            Assert.Equal(chain.Item4.ToArgb(), My.Settings.ImageCol.ToArgb())
        Next
        Assert.Equal(0, Errors)

        dialog.ComboBoxDB.SelectedItem = "ART"
        ' Clearing the selection after a valid one must raise exactly one Error box, leave the
        ' chain text empty and the logo without an image, and save White.
        dialog.ComboBoxDB.SelectedIndex = -1
        Assert.Equal(1, Errors)
        Assert.Equal("", dialog.ComboBoxDB.Text)
        Assert.Null(dialog.SetLogo.Image)
        My.Settings.Reload()
        Assert.Equal(Color.White.ToArgb(), My.Settings.ImageCol.ToArgb())
    End Sub

    <Fact>
    Public Sub SaveWritesEveryValueAndMirrorsThemOnTheMainWindow()
        ' Because ItemAmount is 42 before the dialog opens, the empty item box below must leave 42
        ' saved. The empty computer name is saved as "NotSet".
        My.Settings.ItemAmount = 42
        My.Settings.Save()
        Dim dialog = OpenDialog()
        Dim main = My.MyProject.Forms.IrrMainForm
        dialog.ComboBoxDB.SelectedItem = "MELVILIA"
        dialog.txtServerName.Text = "\\files"
        dialog.txtComputerName.Text = ""
        dialog.txtItemAmount.Text = ""
        dialog.txtScanTimer.Text = "250"
        dialog.chkCombine.Checked = False

        dialog.ButSave.PerformClick()

        Assert.True(dialog.IsDisposed)
        My.Settings.Reload()
        Assert.Equal("MELVILIA", My.Settings.StoreChain)
        Assert.Equal("\\files", My.Settings.ServerName)
        Assert.Equal("\\dbserver2.example", My.Settings.ServerNameDB)
        Assert.Equal("NotSet", My.Settings.ComputerName)
        Assert.Equal(42, My.Settings.ItemAmount)
        Assert.Equal(250, My.Settings.ScanTimer)
        Assert.Equal("TraderMELVILIA.FDB", My.Settings.FileNameDB)
        Assert.False(My.Settings.CombineLines)
        Assert.Equal("\\files", main.lblServer.Text)
        Assert.Equal("\\dbserver2.example", main.lblServerDB.Text)
        Assert.Equal("NotSet", main.lblComputer.Text)
        Assert.Equal(42, main.IntItemCount)
        Assert.Equal(Color.FromArgb(31, 25, 25), main.PicLogo.BackColor)
        Assert.NotNull(main.PicLogo.Image)
        Assert.Equal("Ready to scan.", main.tssInfo2.Text)

        dialog = OpenDialog()
        ' Text that does not parse as a number must leave the previous values, 42 and 250,
        ' unchanged.
        dialog.txtItemAmount.Text = "many"
        dialog.txtScanTimer.Text = "soon"
        dialog.ButSave.PerformClick()
        My.Settings.Reload()
        Assert.Equal(42, My.Settings.ItemAmount)
        Assert.Equal(250, My.Settings.ScanTimer)
    End Sub

    <Fact>
    Public Sub SaveWithAnEmptyServerOrChainShowsTheErrorAndSavesNothing()
        Dim dialog = OpenDialog()
        dialog.txtComputerName.Text = "till1"
        dialog.txtServerNameDb.Text = ""
        ' Each of the two failed saves raises one Error box, keeps the dialog open and saves
        ' nothing, not even "till1" from the first try.
        dialog.ButSave.PerformClick()
        dialog.txtServerNameDb.Text = "\\db"
        dialog.ComboBoxDB.Text = ""
        dialog.ButSave.PerformClick()

        Assert.Equal(2, Errors)
        Assert.False(dialog.IsDisposed)
        My.Settings.Reload()
        Assert.Equal("NotSet", My.Settings.ComputerName)
        Assert.Equal("NotSet", My.Settings.ServerNameDB)
    End Sub

    <Fact>
    Public Sub CancelWithNoServerSavedMarksTheMainWindowForShutdown()
        Dim dialog = OpenDialog()
        ' With no servers saved, Cancel raises one Error box and only marks the default main
        ' window with StrState; that window is not closed here because it was never shown.
        dialog.ButCancel.PerformClick()

        Assert.Equal(1, Errors)
        Assert.Equal("Shutdown", My.MyProject.Forms.IrrMainForm.StrState)
    End Sub

    <Fact>
    Public Sub CancelWithServersSavedClosesTheDialog()
        SaveServers()
        Dim dialog = OpenDialog()
        dialog.ButCancel.PerformClick()

        Assert.Equal(0, Errors)
        Assert.True(dialog.IsDisposed)
        Assert.Null(My.MyProject.Forms.IrrMainForm.StrState)
        Assert.Equal("Ready to scan.", My.MyProject.Forms.IrrMainForm.tssInfo2.Text)
    End Sub

    <Fact>
    Public Sub MainWindowShowsSavedSettingsAndOpensTheDialog()
        SaveServers()
        My.Settings.ImageCol = Color.FromArgb(31, 25, 25)
        My.Settings.Save()
        Dim main = My.MyProject.Forms.IrrMainForm
        Dim opened = False
        Dim canceller As New Timer With {.Interval = 100}
        ' The Or keeps opened True once the dialog has been seen. Closing the dialog ends the
        ' modal ShowDialog, which lets PerformClick return.
        AddHandler canceller.Tick, Sub() opened = opened Or CloseOpenForm("IRR Settings", Sub(f) canceller.Stop())
        canceller.Start()

        main.Show()
        ' Still False here, which shows that Load with saved servers skipped the dialog.
        Assert.False(opened)
        Assert.Equal("\\files", main.lblServer.Text)
        Assert.Equal("\\db", main.lblServerDB.Text)
        Assert.Equal("NotSet", main.lblComputer.Text)
        Assert.Equal(Color.FromArgb(31, 25, 25), main.PicLogo.BackColor)

        main.ButSettings.PerformClick()
        Assert.True(opened)
        Assert.False(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub MainWindowWithNoServerSavedOpensTheDialogFirstAndClosesOnCancel()
        Dim main = My.MyProject.Forms.IrrMainForm
        Dim canceller As New Timer With {.Interval = 100}
        AddHandler canceller.Tick, Sub() CloseOpenForm("IRR Settings", Sub(f)
                                                                           canceller.Stop()
                                                                           CType(f, IrrSettings).ButCancel.PerformClick()
                                                                       End Sub)
        canceller.Start()

        ' Load finds "NotSet" and shows the dialog modally. The timer clicks Cancel, which sets
        ' StrState to "Shutdown", so ShowSettings closes the window. Closing a modeless form
        ' disposes it.
        main.Show()

        Assert.Equal(1, Errors)
        Assert.True(main.IsDisposed)
    End Sub
End Class
