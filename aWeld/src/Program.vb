Imports Globals
Imports Material
Imports Profile
Imports Setting

''' <summary>
''' The start: the globals in the order their modules imply, then the window that the first
''' argument names (frmMainWeld without one); a second argument names a project file to open.
''' </summary>
Public Module Program

    Public Sub Main(args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Start()
        If args.Length > 1 Then GlobalFile.Openfile(args(1))
        Dim name As String = ""
        If args.Length > 0 Then name = args(0).ToLowerInvariant()
        Dim window As Form = CreateWindow(name)
        ' A dialog opened alone is shown as one, so that its OK and Cancel close it; the other
        ' windows run as the application (a dialog would disable the forms that a host holds).
        Select Case name
            Case "setup", "material", "concrete", "profile"
                window.ShowDialog()
            Case Else
                Application.Run(window)
        End Select
    End Sub

    Public Sub Start()
        GlobalMain.Main.ProgramDatafolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data") & IO.Path.DirectorySeparatorChar
        GlobalMain.DatafolderMain = GlobalMain.Main.ProgramDatafolder
        GlobalMain.Main.ProgName = "Weld"
        GlobalMain.Main.respProgram = 500
        GlobalMain.Main.Demo = True

        GlobalMaterial.ReadMaterialSteelData()
        GlobalMaterial.StartMaterialSteel()
        If IO.File.Exists(GlobalMain.Main.ProgramDatafolder & "MaterialSteel.dat") Then
            GlobalMaterial.ReadMaterialSteel()
            If GlobalMain.Main.Demo Then GlobalMaterial.MatSteel.MatData = GlobalMaterial.MatSteelData.Values(0)
        End If

        GlobalSetupSteelWeld.StartSetupWeld()
        GlobalSetupSteelWeld.ReadSetupWeld()

        GlobalProfile.StartProfiles()
        GlobalProfile.ReadProfilesSteel()
        GlobalProfile.ReadProfLship_ISO()
        GlobalProfile.ReadProfLship_JIS()
        GlobalProfile.ReadProfBF()
        GlobalProfile.StartProfSteel()
        If IO.File.Exists(GlobalMain.Main.ProgramDatafolder & "ProfListSteel.dat") Then
            GlobalProfile.ReadProfListSteel()
        Else
            GlobalProfile.StartProfListSteel()
        End If
        GlobalProfile.ProfWeld = GlobalProfile.ProfListSteel(0)
        GlobalProfile.Prof100 = GlobalProfile.Prof110

        GlobalWeld.StartWeld()
        GlobalWeld.ReadWeldDataFatigue()
    End Sub

    Public Function CreateWindow(name As String) As Form
        Select Case name.ToLowerInvariant()
            Case "detail"
                Return Host(New frmWeldDetail, New frmWeldDetailPic)
            Case "capacity"
                Return Host(New frmWeldCapacity, New frmWeldCapacityPic)
            Case "fatigue"
                Return Host(New frmWeldFatigue, New frmWeldFatiguePic)
            Case "joint"
                Return Host(New frmWeldJoint, New frmWeldJointPic)
            Case "setup"
                Return New frmSetupWeld
            Case "material"
                Return New frmMaterial
            Case "concrete"
                Dim concrete As New frmConcrete
                concrete.WriteMatCon()
                Return concrete
            Case "profile"
                Return New frmProfile
            Case Else
                Return New frmMainWeld
        End Select
    End Function

    ''' <summary>
    ''' The weld windows are borderless forms made to sit side by side: the input form on the left,
    ''' its picture on the right.
    ''' </summary>
    Private Function Host(input As Form, picture As Form) As Form
        Dim window As New Form
        window.Text = input.Text
        window.Width = input.Width + picture.Width + 20
        window.Height = Math.Max(input.Height, picture.Height) + 40
        Dim split As New SplitContainer
        split.Dock = DockStyle.Fill
        split.FixedPanel = FixedPanel.Panel1
        window.Controls.Add(split)
        split.SplitterDistance = input.Width
        ShowInPanel(input, split.Panel1)
        ShowInPanel(picture, split.Panel2)
        Return window
    End Function

    ''' <summary>
    ''' Shows a form inside a panel of the host, filling it.
    ''' </summary>
    Private Sub ShowInPanel(child As Form, panel As SplitterPanel)
        child.TopLevel = False
        child.Dock = DockStyle.Fill
        panel.Controls.Add(child)
        child.Show()
    End Sub

End Module
