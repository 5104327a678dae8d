Imports System.IO

''' <summary>
''' Windows Forms window that downloads modding tools and map archives into the root of drive C.
''' Tool names reach ProgramDownloader through SelectedProgram, and map names reach MapDownloader
''' through SelectedMod. Files from the server-provided list are downloaded straight from the
''' address held in UpdatedApps. Each BackgroundWorker download is started by a handler that spins
''' Application.DoEvents until the worker stops, so the handler returns only after the download has
''' finished or failed, while the window keeps repainting.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Map name that MapDownloader_DoWork compares against its list and uses to build the archive
    ''' path it deletes first. It is read on the worker thread, so it has to be assigned before
    ''' RunWorkerAsync is called.
    ''' </summary>
    Public SelectedMod As String
    ''' <summary>
    ''' Tool name copied from TextBox1 on the UI thread in Button1_Click just before
    ''' ProgramDownloader starts. The worker matches against this copy, not against the control.
    ''' </summary>
    Public SelectedProgram As String
    ''' <summary>
    ''' Exception from the last ProgramDownloader run, or Nothing when that run threw none.
    ''' ProgramDownloader_RunWorkerCompleted writes it, and Button1_Click reads it after its wait
    ''' loop.
    ''' </summary>
    Private DownloadError As Exception
    ''' <summary>
    ''' List created in code, separate from the designer lists, and passed along with ListBox5 to
    ''' ServerClient.GetList. Button2_Click_3 uses the text of its selected item as the download
    ''' address and reads it by index, so it has to stay index-aligned with ListBox5.
    ''' </summary>
    Public UpdatedApps As New ListBox
    ''' <summary>
    ''' Mirrors the selected tool name into TextBox1, which Button1_Click then reads. SelectedItem
    ''' is an Object converted implicitly to text; when the selection is cleared it is Nothing,
    ''' which leaves TextBox1 empty.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        TextBox1.Text = ListBox2.SelectedItem
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This Program was created by EvreNex", MsgBoxStyle.Exclamation, "About")
    End Sub

    ''' <summary>
    ''' Starts the tool download and waits for it without blocking the message loop. Progress is
    ''' shown first, SelectedProgram is captured on this thread, and DoWork then runs on a pool
    ''' thread while the DoEvents loop keeps the window responsive until IsBusy turns False. An
    ''' exception thrown by DownloadFile does not surface here; it arrives through DownloadError.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With no list selection nothing starts. The name itself still comes from TextBox1, so
        ' text that equals none of the names in ProgramDownloader_DoWork downloads nothing, leaves
        ' DownloadError Nothing and still reaches the finished message.
        If ListBox2.SelectedIndex = -1 Then Exit Sub
        ' Show is modeless, so this handler carries on and starts the worker while the progress
        ' window is on screen.
        Progress.Show()
        ' Has to come before RunWorkerAsync, because DoWork reads SelectedProgram as soon as it
        ' starts on the other thread.
        Me.SelectedProgram = Me.TextBox1.Text
        ProgramDownloader.RunWorkerAsync()
        ' DoEvents pumps pending messages, including the posted RunWorkerCompleted callback. So
        ' DownloadError has already been assigned when IsBusy is seen as False and the loop exits.
        While ProgramDownloader.IsBusy
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Closed only after the worker has stopped, so the progress window stays up for the whole
        ' download.
        Progress.Close()
        ' A non-null error means one DownloadFile call threw, and the name checks after it in
        ' DoWork were skipped. Example: downloading CMR a second time finds C:\CMR.rar already
        ' there. The two-argument DownloadFile does not overwrite, so it throws, and this branch
        ' shows the message with that exception's text.
        If Me.DownloadError IsNot Nothing Then
            MsgBox("Could Not Download " & Me.SelectedProgram & ": " & Me.DownloadError.Message, MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        MsgBox("Finished Downloading. File saved to C:\", MsgBoxStyle.Exclamation, "Done!")
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Program created by EvreNex.Thanks to everyone that helped me out with this program!", MsgBoxStyle.Exclamation, "Info")
    End Sub

    ''' <summary>
    ''' Same start-and-wait sequence as Button1_Click, but for MapDownloader, which reads
    ''' SelectedMod instead of a text box. This handler checks no error value, so the finished
    ''' message appears once the worker stops, whatever the outcome.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Progress.Show()
        Me.MapDownloader.RunWorkerAsync()
        While MapDownloader.IsBusy
            System.Windows.Forms.Application.DoEvents()
        End While

        Progress.Close()
        MsgBox("Finished Downloading. File saved to C:\", MsgBoxStyle.Exclamation, "Done!")
    End Sub

    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Program created by EvreNex.Thanks to everyone that helped me out with this program!", MsgBoxStyle.Exclamation, "Info")
        MsgBox("Thanks to garsazo for the maps section")
    End Sub

    ''' <summary>
    ''' Apps needs at least two entries here, or setting index 1 throws ArgumentOutOfRangeException.
    ''' Selecting 1 and then 0 passes through the second entry and leaves the first one selected;
    ''' the shown Apps_SelectedIndexChanged handler is empty.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Apps.SelectedIndex = 1
        Apps.SelectedIndex = 0
        ' Setting this text raises ToolStripTextBox1_TextChanged, which tries to select a ListBox2
        ' item with exactly this text.
        ToolStripTextBox1.Text = "Type Here to Search"
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Each If below is tested in turn rather than as an ElseIf chain,
    ''' so every block whose name equals the selected text runs its download, in the order written.
    ''' The first DownloadFile that throws ends the method, and its exception becomes e.Error in
    ''' ProgramDownloader_RunWorkerCompleted. The two-argument overload does not overwrite an
    ''' existing destination, and nothing here deletes one first.
    ''' </summary>
    Private Sub ProgramDownloader_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ProgramDownloader.DoWork
        ' The tool that Button1_Click took from TextBox1; this thread reads no control
        Dim TextBox1 = New With {.Text = Me.SelectedProgram}
        ' The local TextBox1 above shadows the form's TextBox1 field, so this comparison and every
        ' later one read the copied string, not the control.
        If TextBox1.Text = "ADI 2" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/ADI2.rar", "C:\ADI2.rar")
        End If
        If TextBox1.Text = "LOD Remover" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/LOD.rar", "C:\LOD Remover.rar")
        End If
        If TextBox1.Text = "Mass Resigner" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Mass-Resigner.rar", "C:\Mass Resigner.rar")
        End If
        If TextBox1.Text = "Lunar IPS" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/LunarIPS.rar", "C:\Lunar IPS.rar")
        End If
        If TextBox1.Text = "Invulnerability App" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Invulnerablilityapp.rar", "C:\Invulnerability App.rar")
        End If
        If TextBox1.Text = "Super PPF" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/SPPF.rar", "C:\Super PPF.rar")
        End If
        If TextBox1.Text = "All Entity's" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/allentity.rar", "C:\All Entity's.rar")
        End If
        If TextBox1.Text = "CMR" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/cmr.rar", "C:\CMR.rar")
        End If
        If TextBox1.Text = "H-Name" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/H-Name.rar", "C:\H-Name.rar")
        End If
        If TextBox1.Text = "Cxbx" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Cxbx.rar", "C:\Cxbx.rar")
        End If
        If TextBox1.Text = "CMR 2" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/CMR_2.rar", "C:\CMR_2.rar")
        End If
        If TextBox1.Text = "Blu" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Blu.rar", "C:\Blu.rar")
        End If
        If TextBox1.Text = "Halo 2 Quick Flying Biped" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Halo2-QFB.rar", "C:\Halo 2 Quick Flying Biped.rar")
        End If
        If TextBox1.Text = "Map Maker Worker" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/MapMakerWorker.rar", "C:\Map Maker Worker.rar")
        End If
        If TextBox1.Text = "Dothalo" Then
            ' The destination's drive letter is lower case; Windows paths are case-insensitive, so
            ' the file lands in the same root folder as the others.
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/DotHalo.rar", "c:\DotHalo.rar")
        End If
        If TextBox1.Text = "Bloc Editor" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/BlocEditor.rar", "c:\Bloc Editor.rar")
        End If
        If TextBox1.Text = "BSP Editor" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/bspeditor.rar", "c:\BSP Editor.rar")
        End If
        If TextBox1.Text = "BSP Scenery Editor" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/BspSceneryEditor.rar", "c:\BSP Scenery Editor.rar")
        End If
        If TextBox1.Text = "BSP Water Tool" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/BSPWaterTool.rar", "c:\BSP Water Tool.rar")
        End If
        If TextBox1.Text = "Ch2r" Then
            ' The local name need not match the list entry or the remote file name; here the saved
            ' file carries version text that the entry lacks.
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Ch2r.rar", "c:\Ch2r v0.9.3.rar")
        End If
        If TextBox1.Text = "Coord Finder and Player Spawns" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/CordFinderandPlayerSpawn.rar", "c:\CordFinder and PlayerSpawns.rar")
        End If
        If TextBox1.Text = "Dark Matter Alpha" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/DarkMatteralpha.rar", "c:\DarkMatter Aplha.rar")
        End If
        If TextBox1.Text = "Dark Matter New" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/darkmatternew.rar", "c:\DarkMatter New.rar")
        End If
        If TextBox1.Text = "Death Zone Editor" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/DeathZoneEditor.rar", "c:\Death Zone Editor.rar")
        End If
        If TextBox1.Text = "Decorator Tool" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/DecoratorTool.rar", "c:\Decorator Tool.rar")
        End If
        If TextBox1.Text = "Fog Editor v1.2" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Fog-Editor.rar", "c:\Fog Editor v1.2.rar")
        End If
        If TextBox1.Text = "H2X v4.20" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/H2X.rar", "c:\H2X v4.20.rar")
        End If
        If TextBox1.Text = "Halo 2 bipd Fixer" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/H2BipdFixer.rar", "c:\Halo 2 bipd Fixer.rar")
        End If
        If TextBox1.Text = "Halo 2 Collection Placer" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Halo_2_Collection_Placer.rar", "c:\Halo 2 Collection Placer.rar")
        End If
        If TextBox1.Text = "Halo2AIE" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Halo2AIE.rar", "c:\Halo2AIE.rar")
        End If
        If TextBox1.Text = "ITMC Adder" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/ITMC-Adder.rar", "c:\ITMC Adder.rar")
        End If
        If TextBox1.Text = "Light Editor" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Light-Editor.rar", "c:\Light Editor.rar")
        End If
        If TextBox1.Text = "Mach Editor" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Mach-Editor.rar", "c:\Mach Editor.rar")
        End If
        If TextBox1.Text = "Map Name Editor" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/MapNameEditor.rar", "c:\Map Name Editor.rar")
        End If
        If TextBox1.Text = "BSP Weather Tool" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/BSPweathertool.rar", "c:\BSP Weather Tool.rar")
        End If
        If TextBox1.Text = "Menu Menu Menu" Then
            My.Computer.Network.DownloadFile("http://modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Menu-Menu-Menu.rar", "c:\Menu Menu Menu.rar")
        End If
        If TextBox1.Text = "Alius Bos" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/AliusBos.rar", "C:\AliusBos.rar")
        End If
        ' Archives are saved under whatever extension the destination names. This one is a zip,
        ' and the bytes are written as received, with no unpacking.
        If TextBox1.Text = "AU 1.5" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/au15.zip", "C:\au15.zip")
        End If
        If TextBox1.Text = "BSP Master" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/BSPMaster.rar", "C:\BSPMaster.rar")
        End If
        If TextBox1.Text = "BSP Tools" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/BSPTools.rar", "C:\BSPTools.rar")
        End If
        If TextBox1.Text = "Coll Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/CollTool.rar", "C:\Coll Tool.rar")
        End If
        If TextBox1.Text = "Collision Editor" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/CollisionEditor.rar", "C:\CollisionEditor.rar")
        End If
        ' Fetches the same remote archive as the Coord Finder and Player Spawns entry but saves it
        ' under a different local name, so both files can exist side by side.
        If TextBox1.Text = "CoordFinder and Player Spawn" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/CordFinderandPlayerSpawn.rar", "C:\CordFinder and Player Spawn.rar")
        End If
        If TextBox1.Text = "Craxtion 4" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Craxtion4.rar", "C:\Craxtion 4.rar")
        End If
        If TextBox1.Text = "C-Xbox Tool 2" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/C-XBoxTool2.rar", "C:\C-XBox Tool 2.rar")
        End If
        If TextBox1.Text = "DDS Plugin" Then
            ' A two-part extension is kept exactly as the destination gives it.
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/dds.tar.gz", "C:\dds.tar.gz")
        End If
        If TextBox1.Text = "Default.xbe Update Remover" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Default_XBE_Update_Remover.rar", "C:\Default_XBE_Update_Remover.rar")
        End If
        If TextBox1.Text = "Map Renamer PRO" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Map-RenamerPRO.rar", "C:\Map RenamerPRO.rar")
        End If
        If TextBox1.Text = "Dxtbmp" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/dxtbmpx.rar", "C:\dxtbmpx.rar")
        End If
        If TextBox1.Text = "Easy Auto Aim" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Easy-Auto-Aim.rar", "C:\Easy Auto Aim.rar")
        End If
        If TextBox1.Text = "Easy H4X" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Easy_h4x.rar", "C:\Easy_h4x.rar")
        End If
        If TextBox1.Text = "Extreme App Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Extreme-App-Tool.rar", "C:\Extreme App Tool.rar")
        End If
        If TextBox1.Text = "Gimp GTK Setup" Then
            ' The destination may contain spaces and parentheses; DownloadFile takes it as a
            ' literal path.
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Gimp-GTK-Setup.zip", "C:\Gimp GTK Setup (NEED THIS!).zip")
        End If

        If TextBox1.Text = "Gimp Setup" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Gimp-Setup.zip", "C:\Gimp Setup.zip")
        End If
        If TextBox1.Text = "Halo 2 AU Remover" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/AU-Remover.rar", "C:\Halo 2 AU Remover.rar")
        End If
        If TextBox1.Text = "Halo 2 Internalize Bitmap Old" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Halo2IBold.rar", "C:\Halo 2IB Old.rar")
        End If

        If TextBox1.Text = "Halo 2 Internalize Bitmap New" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Halo2IBgood.rar", "C:\Halo 2 IB Good.rar")

        End If

        If TextBox1.Text = "Halo 2 Internalize Bitmap Java" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/H2IB_Java.rar", "C:\H2IB Java.rar")
        End If


        If TextBox1.Text = "Halo 2 AI Editor" Then
            ' Same remote archive as the Halo2AIE entry, saved under a separately named file, so
            ' selecting one name does not collide with the other's file.
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Halo2AIE.rar", "C:\Halo 2 AIE.rar")
        End If
        If TextBox1.Text = "Halo 2 Map Copier" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/H2MapCopier.rar", "C:\Halo 2 Map Copier.rar")
        End If
        If TextBox1.Text = "Halo 2 Sound Tools" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Halo2ST.rar", "C:\Halo 2 Sound Tools.rar")
        End If
        If TextBox1.Text = "Halo 2 Biped Fixer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/H2BipdFixer.rar", "C:\Halo 2 Biped Fixer.rar")
        End If
        If TextBox1.Text = "Halo 2 BSP Explorer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/H2BSPExplorer.rar", "C:\Halo2 BSP Explorer 1.03b.rar")
        End If
        If TextBox1.Text = "Halo Mutator" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/HaloMutator.rar", "C:\Halo Mutator.rar")
        End If
        If TextBox1.Text = "Info Combine Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/InfoCombineTool.rar", "C:\Info Combine Tool.rar")
        End If
        If TextBox1.Text = "Insolence Map Studio" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/InsolenceMapStudio.rar", "C:\InsolenceMapStudio.rar")
        End If
        If TextBox1.Text = "Invulnerablility app" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Invulnerablility-app.rar", "C:\Invulnerablility app.rar")
        End If
        If TextBox1.Text = "Jpt! Editor" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Jpt!-Editor.rar", "C:\Jpt! Editor.rar")
        End If
        If TextBox1.Text = "Jump Height Editor" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Jump-Height.rar", "C:\Jump Height.rar")
        End If
        If TextBox1.Text = "Mass Dependency Swapper" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Mass-dependancy-swapper.rar", "C:\Mass dependency swapper.rar")
        End If
        If TextBox1.Text = "Mimesis v3.0" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Mimesis-3.rar", "C:\Mimesis v3.rar")
        End If
        If TextBox1.Text = "Model Sizer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Model-Sizer.rar", "C:\Model Sizer.rar")
        End If
        If TextBox1.Text = "Player Spawns" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/PlayerSpawns.rar", "C:\PlayerSpawns.rar")
        End If
        If TextBox1.Text = "RADVideo" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/RADVideo.rar", "C:\RADVideo.rar")
        End If
        If TextBox1.Text = "Sav3r" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Sav3r.rar", "C:\Sav3r v.8.rar")
        End If
        If TextBox1.Text = "SBSP Moveable Surface Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/SBSP-Moveable-Surface-Tool.rar", "C:\SBSP Moveable Surface Tool.rar")
        End If
        If TextBox1.Text = "Serenity Auto-Patcher" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Serenity-Auto-Patcher.rar", "C:\Serenity Auto-Patcher.rar")
        End If
        If TextBox1.Text = "Shader Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Shader-Tool.rar", "C:\Shader Tool.rar")
        End If
        If TextBox1.Text = "Spawn changer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Spawn-changer.rar", "C:\Spawn changer.rar")
        End If
        If TextBox1.Text = "Stat Checker" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Stat-Checker.rar", "C:\Stat Checker.rar")
        End If
        If TextBox1.Text = "ModderX Easy Editor" Then
            ' The remote file is a zip but the destination ends in .rar. The name only sets where
            ' the bytes go, not their format.
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/ModderX.zip", "C:\ModderX Easy Editor.rar")
        End If
        If TextBox1.Text = "Pointer Tool v4" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/PointerTool.rar", "C:\Pointer Tool v4.rar")
        End If
        If TextBox1.Text = "Post Generator" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Post-Generator.rar", "C:\Post Generator.rar")
        End If
        If TextBox1.Text = "PPF Friend" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/PPF-FRIEND.rar", "C:\PPF Friend.rar")
        End If
        If TextBox1.Text = "Project X" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Project-X.rar", "C:\Project X.rar")
        End If
        If TextBox1.Text = "Project P" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Project-P.rar", "C:\Project P.rar")
        End If
        If TextBox1.Text = "PRTM Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/PRTM-Tool.rar", "C:\PRTM Tool.rar")
        End If
        If TextBox1.Text = "Quix" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Quix.rar", "C:\Quix.rar")
        End If
        ' Shares its remote archive with the RADVideo entry. The two entries differ only by a
        ' space and write different local files.
        If TextBox1.Text = "RAD Video" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/RADVideo.rar", "C:\RAD Video.rar")
        End If

        If TextBox1.Text = "Tdtl Editor[v1.6]™" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Tdtl16.rar", "C:\Tdtl Editor[v1.6]™.rar")
        End If
        If TextBox1.Text = "Profane" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Profane.rar", "C:\Profane.rar")
        End If
        If TextBox1.Text = "Real Time Shadow Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/RealTime.rar", "C:\Real Time Shadow Tool.rar")
        End If
        ' First of the two blocks that match Reflector; it writes C:\Reflector.rar with the
        ' default overload.
        If TextBox1.Text = "Reflector" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Reflector.rar", "C:\Reflector.rar")
        End If
        If TextBox1.Text = "Repeating Texture" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Repeating-Texture.rar", "C:\Repeating Texture.rar")
        End If
        If TextBox1.Text = "Serenity v3.3" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Serenity-3.3.rar", "C:\Serenity v3.3.rar")
        End If

        ' Longer DownloadFile overload: no user interface, a 100000 millisecond connection timeout
        ' and overwrite True. When this runs, the earlier Reflector block has already created
        ' C:\Reflector.rar, so overwrite True lets it replace that file instead of throwing.
        If TextBox1.Text = "Reflector" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Reflector.rar", "C:\Reflector.rar", "", "", False, 100000, True)

        End If
        If TextBox1.Text = "Yelo" Then
            ' Some entries fetch from a numbered forum address rather than the files folder. The
            ' local name is fixed here, not taken from the server.
            My.Computer.Network.DownloadFile("http://modfiles.example/forum/download.php?id=89", "C:\Yelo.rar")
        End If

        If TextBox1.Text = "Serenity Auto Patcher" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Serenity-Auto-Patcher.rar", "C:\Serenity Auto-Patcher.rar")
        End If
        If TextBox1.Text = "Shell Scenarios 2" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Shell-Scenarios-II.rar", "C:\Shell Scenarios II.rar")
        End If
        If TextBox1.Text = "Sized PPF" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/SizedPPF.rar", "C:\SizedPPF.rar")
        End If
        If TextBox1.Text = "System Link Refrencer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/SLCR.rar", "C:\System Link Refrencer.rar")
        End If
        If TextBox1.Text = "Spawn Changer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Spawn-changer.rar", "C:\Spawn changer.rar")
        End If
        ' Second block matching Super PPF. The earlier one wrote C:\Super PPF.rar and this one
        ' writes C:\SuperPPF.rar, so one selection leaves two files.
        If TextBox1.Text = "Super PPF" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/SPPF.rar", "C:\SuperPPF.rar")
        End If

        If TextBox1.Text = "Teleporter Adder" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Teleporter-adder.rar", "C:\Teleporter Adder.rar")
        End If
        If TextBox1.Text = "Uber Analyze Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/UberAnalyzeTool.rar", "C:\UberAnalyzeTool.rar")
        End If
        If TextBox1.Text = "Uber Bitmap Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/UberBitmapTool.rar", "C:\UberBitmapTool.rar")
        End If
        If TextBox1.Text = "Uber Lightmap Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/UberLightmapTool.rar", "C:\UberLightmapTool.rar")
        End If
        If TextBox1.Text = "Uber Screenshot Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/UberScreenshotTool.rar", "C:\UberScreenshotTool.rar")
        End If
        If TextBox1.Text = "Uber Super Dooper Randomizer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Uber-Super-Dooper-Randomizer.rar", "C:\Uber-Super-Dooper-Randomizer.rar")
        End If
        If TextBox1.Text = "Uber Visual Projectile Tool" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/UberVisibleProjectileTool.rar", "C:\Uber Visible Projectile Tool.rar")
        End If
        If TextBox1.Text = "Vehicle Barriors" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Vehicle-Barriers.rar", "C:\Vehicle Barriers.rar")
        End If
        If TextBox1.Text = "Vehicle Editor" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Vehicle-Editor.rar", "C:\Vehicle Editor.rar")
        End If
        If TextBox1.Text = "Vehicle Flashlights" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/vehi-flashlights.rar", "C:\Vehicle Flashlights.rar")
        End If
        If TextBox1.Text = "Visual Scenery Mover" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Visual-Scenery-Mover.rar", "C:\Visual Scenery Mover.rar")
        End If
        If TextBox1.Text = "Wall Walker" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Wall-Walker.rar", "C:\Wall Walker.rar")
        End If
        If TextBox1.Text = "Water Changer" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/WaterChanger.rar", "C:\Water Changer.rar")
        End If
        If TextBox1.Text = "Weapon Editors" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Weapon-Editors.rar", "C:\Weapon Editors.rar")
        End If
        If TextBox1.Text = "Xapien C2" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/XapienC2.rar", "C:\XapienC2.rar")
        End If
        If TextBox1.Text = "Xbox Raw Screenshot Deswizzler" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Xbox-Raw-Screenshot-Deswizzler-1.0.rar", "C:\Xbox Raw Screenshot Deswizzler.rar")
        End If
        If TextBox1.Text = "XISO" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/xISO.rar", "C:\xISO.rar")
        End If
        If TextBox1.Text = "XSavSig2005" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/XSavSig005.rar", "C:\XSavSig005.rar")
        End If
        If TextBox1.Text = "Xvi32" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/xvi31.rar", "C:\xvi31.rar")
        End If
        If TextBox1.Text = "Yelo Config Editor" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/ModdingApps/Yelo-Config-Editor.rar", "C:\Yelo Config Editor.rar")
        End If
        If TextBox1.Text = "Contrail Editor" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=168", "C:\Contrail Editor.rar")
        End If
        ' Last check. A name that matched nothing reaches the end of the method with no download
        ' and no error.
        If TextBox1.Text = "Pheonic Plugin Reader" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=167", "C:\Pheonic Plugin Reader.rar")

        End If

    End Sub



    ''' <summary>
    ''' e.Error is Nothing after a clean run, so this assignment also clears a failure left by an
    ''' earlier run. It runs on the UI thread during Button1_Click's DoEvents loop.
    ''' </summary>
    Private Sub ProgramDownloader_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProgramDownloader.RunWorkerCompleted
        Me.DownloadError = e.Error
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reads SelectedMod. The delete builds its path by turning
    ''' spaces into underscores, matching how the download names below are written, so a repeat
    ''' download of the same map does not hit an existing file. Example: Burial Mounds gives
    ''' C:\Burial_Mounds.rar, which Windows treats as the same file as C:\burial_mounds.rar written
    ''' below.
    ''' </summary>
    Private Sub MapDownloader_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles MapDownloader.DoWork
        ' If SelectedMod is Nothing, Replace throws NullReferenceException and the empty Catch
        ' swallows it, as it does any failed delete. The name checks below still run.
        Try
            If File.Exists("C:\" & Me.SelectedMod.Replace(" ", "_") & ".rar") Then
                File.Delete("C:\" & Me.SelectedMod.Replace(" ", "_") & ".rar")
            End If
        Catch
        End Try
        ' Visual Basic compares a Nothing SelectedMod with a string as if it were empty, so no
        ' block matches and nothing is downloaded.
        If Me.SelectedMod = "Beavercreek" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=144", "C:\beavercreek.rar")
        End If
        If Me.SelectedMod = "Ascension" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=141", "C:\ascension.rar")
        End If
        If Me.SelectedMod = "Backwash" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=155", "C:\backwash.rar")
        End If
        If Me.SelectedMod = "Burial Mounds" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=150", "C:\burial_mounds.rar")
        End If
        If Me.SelectedMod = "Coagulation" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=151", "C:\coagulation.rar")
        End If
        If Me.SelectedMod = "Colossus" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=145", "C:\colossus.rar")
        End If
        If Me.SelectedMod = "Containment" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=153", "C:\Containment.rar")
        End If
        If Me.SelectedMod = "Cyclotron" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=147", "C:\cyclotron.rar")
        End If
        If Me.SelectedMod = "Deltatap" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=156", "C:\deltatap.rar")
        End If
        If Me.SelectedMod = "Direlect" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=157", "C:\direlect.rar")
        End If
        If Me.SelectedMod = "Dune" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=158", "C:\dune.rar")
        End If
        If Me.SelectedMod = "Elongation" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=146", "C:\elongation.rar")
        End If
        If Me.SelectedMod = "Foundation" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=148", "C:\foundation.rar")
        End If
        If Me.SelectedMod = "Gemini" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=149", "C:\gemini.rar")
        End If
        If Me.SelectedMod = "Headlong" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=154", "C:\headlong.rar")
        End If
        If Me.SelectedMod = "Highplains" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/highplains.rar", "C:\highplains.rar")
        End If
        If Me.SelectedMod = "Lockout" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=139", "C:\lockout.rar")
        End If
        If Me.SelectedMod = "Mainmenu" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=143", "C:\mainmenu.rar")
        End If
        If Me.SelectedMod = "Midship" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=140", "C:\midship.rar")
        End If
        ' Spaces become underscores in the pre-delete path, giving Single_Player_Shared.rar, which
        ' equals this destination apart from case.
        If Me.SelectedMod = "Single Player Shared" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/attachments/single_player_shared.rar", "C:\single_player_shared.rar")
        End If
        If Me.SelectedMod = "Triplicate" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=165", "C:\triplicate.rar")
        End If
        If Me.SelectedMod = "Turf" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=159", "C:\turf.rar")
        End If
        If Me.SelectedMod = "Warlock" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=160", "C:\warlock.rar")
        End If
        If Me.SelectedMod = "Waterworks" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=152", "C:\waterworks.rar")
        End If
        If Me.SelectedMod = "Zanzibar" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/forum/download.php?id=142", "C:\zanzibar.rar")
        End If
        ' Campaign names contain no spaces, so the pre-delete path is the name unchanged plus
        ' .rar, identical to this destination.
        If Me.SelectedMod = "00a_introduction" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/00a_introduction.rar", "C:\00a_introduction.rar")
        End If
        If Me.SelectedMod = "01a_tutorial" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/01a_tutorial.rar", "C:\01a_tutorial.rar")
        End If
        If Me.SelectedMod = "01b_spacestation" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/01b_spacestation.rar", "C:\01b_spacestation.rar")
        End If
        If Me.SelectedMod = "03a_oldmombasa" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/03a_oldmombasa.rar", "C:\03a_oldmombasa.rar")
        End If
        If Me.SelectedMod = "03b_newmombasa" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/03b_newmombasa.rar", "C:\03b_newmombasa.rar")
        End If
        If Me.SelectedMod = "04a_gasgiant" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/04a_gasgiant.rar", "C:\04a_gasgiant.rar")
        End If
        If Me.SelectedMod = "04b_floodlab" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/04b_floodlab.rar", "C:\04b_floodlab.rar")
        End If
        If Me.SelectedMod = "05a_deltaapproach" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/05a_deltaapproach.rar", "C:\05a_deltaapproach.rar")
        End If
        If Me.SelectedMod = "05b_deltatowers" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/05b_deltatowers.rar", "C:\05b_deltatowers.rar")
        End If
        If Me.SelectedMod = "06a_sentinelwalls" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/06a_sentinelwalls.rar", "C:\06a_sentinelwalls.rar")
        End If
        If Me.SelectedMod = "06b_floodzone" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/06b_floodzone.rar", "C:\06b_floodzone.rar")
        End If
        If Me.SelectedMod = "07a_highcharity" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/07a_highcharity.rar", "C:\07a_highcharity.rar")
        End If
        If Me.SelectedMod = "07b_forerunnership" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/07b_forerunnership.rar", "C:\07b_forerunnership.rar")
        End If
        If Me.SelectedMod = "08a_deltacliffs" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/08a_deltacliffs.rar", "C:\08a_deltacliffs.rar")
        End If
        If Me.SelectedMod = "08b_deltacontrol" Then
            My.Computer.Network.DownloadFile("http://www.modfiles.example/files/Downloads/ModdingDownloads/Maps/08b_deltacontrol.rar", "C:\08b_deltacontrol.rar")
        End If

    End Sub


    Private Sub OldMapsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NewMapsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OtherMapsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CampaignMapsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A click here also raises ToolStrip1.ItemClicked; both shown handlers for it are empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    End Sub

    ''' <summary>
    ''' Same start-and-wait sequence as Button3_Click for MapDownloader, with the same finished
    ''' message shown whatever the outcome.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Progress.Show()
        Me.MapDownloader.RunWorkerAsync()
        While MapDownloader.IsBusy
            System.Windows.Forms.Application.DoEvents()
        End While

        Progress.Close()
        MsgBox("Finished Downloading. File saved to C:\", MsgBoxStyle.Exclamation, "Done!")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("This Program was created by EvreNex, and garsazo. Thanks for everyone who helped.", MsgBoxStyle.Exclamation, "About")
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SoftmodInstallerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HowToSoftmodYourXboxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Downloads the selected server-listed file directly on the UI thread, so the window does not
    ''' repaint until DownloadFile returns or throws. An exception from it is not caught here.
    ''' </summary>
    Private Sub Button2_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The check uses ListBox5, but the address comes from UpdatedApps. This relies on
        ' ListBox5_SelectedIndexChanged having copied the same index across.
        If ListBox5.SelectedIndex = -1 Then
            'Dont Do Anything
        Else
            ' The local name is the text after the last slash. Example: an item a/b/Tool.rar
            ' splits into a, b and Tool.rar, and Tool.rar becomes the candidate name.
            Dim parts() As String = UpdatedApps.SelectedItem.ToString.Split("/"c)
            ' GetFileName also drops anything up to a backslash inside that last part, so a part
            ' such as sub\Tool.rar gives Tool.rar.
            Dim ResultFile As String = Path.GetFileName(parts(parts.Length - 1))
            ' Rejects an empty name (an item ending in a slash), the two dot entries, and any name
            ' whose normalized full path differs from plain concatenation with the C root.
            ' GetFullPath of C:\ is C:\, so for Tool.rar both sides read C:\Tool.rar and the check
            ' passes. A name that normalization rewrites makes the two sides differ and is
            ' refused. The comparison ignores case.
            If String.IsNullOrEmpty(ResultFile) OrElse ResultFile = "." OrElse ResultFile = ".." OrElse _
                Not String.Equals(Path.GetFullPath("C:\" & ResultFile), Path.GetFullPath("C:\") & ResultFile, StringComparison.OrdinalIgnoreCase) Then
                MsgBox("The selected file name is not valid.", MsgBoxStyle.Exclamation, "Error")
                Exit Sub
            End If
            ' Deleting first is needed because the two-argument DownloadFile overload does not
            ' overwrite an existing destination and would throw.
            If File.Exists("C:\" & ResultFile) Then
                File.Delete("C:\" & ResultFile)
            End If
            ' The full item text is used as the address, and the destination is the validated name
            ' under C:\.
            My.Computer.Network.DownloadFile(UpdatedApps.SelectedItem.ToString, "C:\" & ResultFile)
            MsgBox("Finished Downloading. File saved to C:\", MsgBoxStyle.Exclamation, "Done!")
        End If
    End Sub

    ''' <summary>
    ''' Keeps UpdatedApps on the same index as ListBox5, and -1 clears its selection too. If
    ''' UpdatedApps holds fewer items than ListBox5, an index past its end makes this assignment
    ''' throw ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged
        UpdatedApps.SelectedIndex = ListBox5.SelectedIndex
    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.ShowDialog()
        Me.BackColor = ColorDialog1.Color

    End Sub

    ''' <summary>
    ''' The dialog result is not checked, so Cancel still applies ColorDialog1.Color. That is the
    ''' last color chosen, or black, the ColorDialog default, if none has been chosen yet.
    ''' </summary>
    Private Sub ChangeBGColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeBGColorToolStripMenuItem.Click
        ColorDialog1.ShowDialog()
        Me.BackColor = ColorDialog1.Color
    End Sub

    Private Sub Divide25By5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Any exception from creating ServerClient, from GetList or from selecting the tab lands in
    ''' the Catch and shows one generic message; the exception itself is discarded.
    ''' </summary>
    Private Sub CheckForUpdatedVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatedVersionToolStripMenuItem.Click
        Try
            Dim client As New ServerClient
            ' ListBox5 and UpdatedApps are passed together with the list name. Button2_Click_3
            ' relies on the two ending up with matching indexes.
            client.GetList(Me.ListBox5, Me.UpdatedApps, "apps.txt")
            ' Reached only when GetList returned without throwing. Apps needs at least two
            ' entries, or this throws into the Catch below.
            Apps.SelectedIndex = 1
        Catch
            MsgBox("Could Not Connect To Server For Updated Files List")
        End Try
    End Sub

    Private Sub MapsDontShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("If you are experiencing problems seeing the maps, then you've probably not selected the group that you want to see. Go to the top and click Map Groups, then select the maps you want to see. That should fix the problem")
    End Sub

    Private Sub UpdatedAppsDontShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatedAppsDontShowToolStripMenuItem.Click
        MsgBox("If you cannot see any apps listed in the updated apps section, then go to File > Check for updated apps. That should fix the problem.")
        MsgBox("Also, if a new Halo Gateway is listed, be sure to download as some bug fixes and UI changes may be included")
    End Sub

    Private Sub Apps_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apps.TabIndexChanged

    End Sub

    Private Sub Apps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apps.SelectedIndexChanged

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TestButtonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged with an empty string, which is then tried as a ListBox2
    ''' selection.
    ''' </summary>
    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        ToolStripTextBox1.Text = ""
    End Sub

    Private Sub FullListOfAppsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Typing selects a ListBox2 item only when the whole text equals an item, and that selection
    ''' change copies the item into TextBox1 through ListBox2_SelectedIndexChanged. Example: if CMR
    ''' is in ListBox2, typing C, M, R selects it only after the third key.
    ''' </summary>
    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        ListBox2.SelectedItem() = ToolStripTextBox1.Text
        ' Assigned on every text change, always to the same value, so only the first assignment
        ' changes anything.
        ToolStripTextBox1.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
End Class
