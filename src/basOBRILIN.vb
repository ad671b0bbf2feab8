Public Module basOBRILIN
    ''' <summary>
    ''' This build is the trial. Nothing changes it.
    ''' </summary>
    Public Const IS_TRIAL_VERSION As Boolean = True

    ''' <summary>
    ''' Fills the header of the main window with the product's title and description.
    ''' </summary>
    Public Sub INIT_OBRILIN()
        Dim info As New ApplicationServices.AssemblyInfo(GetType(basOBRILIN).Assembly)
        Main.lblTITLE.Text = info.Title
        Main.lblShortDesc.Text = info.Description
    End Sub

    ''' <summary>
    ''' Opens the ordering page shown in the main window's link with the shell.
    ''' </summary>
    Public Sub OPEN_ORDERING_URL()
        On Error Resume Next
        Process.Start(Main.lblURL.Text)
    End Sub
End Module
