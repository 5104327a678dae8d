Imports Halo_Gateway

Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for every test, so each test gets a new form.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        Dim port As Integer = ModFilesHost.Port
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' After each test, deletes files whose names match the C:\ paths the tests save to, so one
        ' test's file cannot affect the next.
        For Each saved As String In Directory.GetFiles(".", "?:\*")
            File.Delete(saved)
        Next
    End Sub

    <Fact>
    Public Sub StartShowsToolsTabsMenusAndSearchBox()
        ' The tool tab comes first and is selected, and the menu texts must match in order.
        Assert.Equal(New String() {"Apps", "Recently Added / Updated Files"}, form.Apps.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text))
        Assert.Equal(0, form.Apps.SelectedIndex)
        Assert.Contains("Blu", form.ListBox2.Items.Cast(Of String)())
        Assert.Equal(New String() {"Check For Updated Files", "Change BG Color", "About"}, form.ToolStripButton1.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
        Assert.Equal("Updated Apps dont show", form.ToolStripButton3.DropDownItems(0).Text)
        Assert.Equal("Type Here to Search", form.ToolStripTextBox1.Text)
    End Sub

    <Fact>
    Public Sub PickingAToolPutsItsNameInTheBoxUnderTheList()
        form.ListBox2.SelectedItem = "CMR 2"
        Assert.Equal("CMR 2", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SearchBoxClearsOnClickAndSelectsATypedName()
        Assert.Equal(-1, form.ListBox2.SelectedIndex)
        form.ToolStripTextBox1.PerformClick()
        Assert.Equal("", form.ToolStripTextBox1.Text)
        ' Setting the text mimics typing, and an exact tool name should select that tool and fill
        ' TextBox1.
        form.ToolStripTextBox1.Text = "Lunar IPS"
        Assert.Equal("Lunar IPS", form.ListBox2.SelectedItem)
        Assert.Equal("Lunar IPS", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub DownloadSavesTheChosenToolFromTheHost()
        form.ListBox2.SelectedItem = "Blu"
        ' AnswerBoxes presses OK in each modal box the click opens; a successful download shows
        ' exactly one box, captioned Done!.
        Assert.Equal(New String() {"Done!"}, ModFilesHost.AnswerBoxes(Sub() form.Button1.PerformClick()))
        Assert.Equal(ModFilesHost.Bytes("files/Downloads/ModdingDownloads/ModdingApps/Blu.rar"), File.ReadAllBytes("C:\Blu.rar"))
    End Sub

    <Fact>
    Public Sub DownloadKeepsTheToolChosenWhenItStarted()
        form.ListBox2.SelectedItem = "Blu"
        Dim reached As IWebProxy = WebRequest.DefaultWebProxy
        ' When WebClient asks the proxy for a route, the selection is switched to Bloc Editor on
        ' the form's thread, after the click began with Blu.
        WebRequest.DefaultWebProxy = New ProxyThatRuns With {.Action = Sub() form.Invoke(New MethodInvoker(Sub() form.ListBox2.SelectedItem = "Bloc Editor"))}
        Try
            Assert.Equal(New String() {"Done!"}, ModFilesHost.AnswerBoxes(Sub() form.Button1.PerformClick()))
        Finally
            WebRequest.DefaultWebProxy = reached
        End Try
        Assert.True(File.Exists("C:\Blu.rar"))
        Assert.False(File.Exists("c:\Bloc Editor.rar"))
    End Sub

    <Fact>
    Public Sub DownloadIgnoresNoChoiceAndTellsOfAFailure()
        ' With no tool selected, the click opens no box.
        Assert.Empty(ModFilesHost.AnswerBoxes(Sub() form.Button1.PerformClick()))
        form.ListBox2.SelectedItem = "Blu"
        ' An existing target file should make this download end in Error, whereas Button2 is
        ' expected to overwrite one.
        File.WriteAllText("C:\Blu.rar", "older")
        Assert.Equal(New String() {"Error"}, ModFilesHost.AnswerBoxes(Sub() form.Button1.PerformClick()))
    End Sub

    <Fact>
    Public Sub CheckForUpdatedFilesListsTheHostsFilesAndShowsTheirTab()
        form.CheckForUpdatedVersionToolStripMenuItem.PerformClick()
        Assert.Equal(New String() {"Map Sorter 1.2", "Tag Viewer 2"}, form.ListBox5.Items.Cast(Of String)())
        Assert.Equal(New String() {"http://www.modfiles.example/files/Downloads/ModdingDownloads/Updated/MapSorter12.rar",
                                   "http://modfiles.example/files/Downloads/ModdingDownloads/Updated/TagViewer2.zip"}, form.UpdatedApps.Items.Cast(Of String)())
        Assert.Equal(1, form.Apps.SelectedIndex)
    End Sub

    <Fact>
    Public Sub GetListFailsWhenTheHostCannotBeReached()
        Dim reached As IWebProxy = WebRequest.DefaultWebProxy
        ' Nothing listens on FreePort, so the proxy connection is refused and WebClient throws a
        ' WebException.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & ModFilesHost.FreePort())
        Try
            Assert.ThrowsAny(Of WebException)(Sub() Call New ServerClient().GetList(form.ListBox5, form.UpdatedApps, "apps.txt"))
        Finally
            WebRequest.DefaultWebProxy = reached
        End Try
    End Sub

    <Fact>
    Public Sub UpdatedFileDownloadReplacesTheSavedFile()
        form.CheckForUpdatedVersionToolStripMenuItem.PerformClick()
        File.WriteAllText("C:\TagViewer2.zip", "older")
        ' Index 1 is Tag Viewer 2, whose URL ends in TagViewer2.zip, so that older file must be
        ' replaced.
        form.ListBox5.SelectedIndex = 1
        Assert.Equal(New String() {"Done!"}, ModFilesHost.AnswerBoxes(Sub() form.Button2.PerformClick()))
        Assert.Equal(ModFilesHost.Bytes("files/Downloads/ModdingDownloads/Updated/TagViewer2.zip"), File.ReadAllBytes("C:\TagViewer2.zip"))
    End Sub

    <Fact>
    Public Sub UpdatedFileDownloadRefusesABadNameAndIgnoresNoChoice()
        form.Apps.SelectedIndex = 1
        ' The updated tab is opened without loading its list, so with nothing selected Button2
        ' opens no box.
        Assert.Empty(ModFilesHost.AnswerBoxes(Sub() form.Button2.PerformClick()))
        form.ListBox5.Items.Add("Folder")
        ' A URL ending in a slash gives no file name, so an Error box and no saved file are
        ' expected.
        form.UpdatedApps.Items.Add("http://www.modfiles.example/files/Downloads/ModdingDownloads/Updated/")
        form.ListBox5.SelectedIndex = 0
        Assert.Equal(New String() {"Error"}, ModFilesHost.AnswerBoxes(Sub() form.Button2.PerformClick()))
        Assert.Empty(Directory.GetFiles(".", "C:\*"))
    End Sub

    <Fact>
    Public Sub ChangeBGColorMakesTheChosenColourTheBackground()
        form.ColorDialog1.Color = Color.Red
        ModFilesHost.AnswerBoxes(Sub() form.ChangeBGColorToolStripMenuItem.PerformClick())
        Assert.Equal(Color.Red.ToArgb(), form.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub AboutAndHelpShowTheirMessages()
        Assert.Equal(New String() {"About"}, ModFilesHost.AnswerBoxes(Sub() form.AboutToolStripMenuItem.PerformClick()))
        Assert.Equal(2, ModFilesHost.AnswerBoxes(Sub() form.UpdatedAppsDontShowToolStripMenuItem.PerformClick()).Count)
    End Sub

    ' Sends requests to the stand-in, and first runs an action on the thread that makes them.
    Private Class ProxyThatRuns
        Implements IWebProxy
        Public Action As Action
        Public Property Credentials As ICredentials Implements IWebProxy.Credentials

        Public Function GetProxy(ByVal destination As Uri) As Uri Implements IWebProxy.GetProxy
            Action()
            Return New Uri("http://127.0.0.1:" & ModFilesHost.Port)
        End Function

        ''' <summary>
        ''' Never bypassing sends every host name, with or without www, through GetProxy and its
        ''' action.
        ''' </summary>
        Public Function IsBypassed(ByVal host As Uri) As Boolean Implements IWebProxy.IsBypassed
            Return False
        End Function
    End Class
End Class
