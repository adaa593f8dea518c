Public Class AboutDlg

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub AboutDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim assy As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
        Dim assyName = assy.GetName

        Dim assyVersion = assyName.Version
        ' The file version is read from the file on disk at assy.Location, so it can differ from
        ' the assembly version shown in brackets.
        Dim assyFileVersion = FileVersionInfo.GetVersionInfo(assy.Location).FileVersion

        Dim asscpright = CType(assy.GetCustomAttributes(GetType(System.Reflection.AssemblyCopyrightAttribute), False)(0), System.Reflection.AssemblyCopyrightAttribute)
        LblCopyright.Text = asscpright.Copyright & " All rights reserved"

        lblVer.Text = "nView" & vbCrLf & "The talsaRen Simulator Data Viewer Application." & vbCrLf
        lblVer.Text &= " Version: " & assyFileVersion & vbCrLf & "(Assembly: " & assyVersion.ToString & ")"


        Dim s As Reflection.AssemblyName
        TextBox1.Text = "Referenced Assemblies: " & vbCrLf
        ' This list uses the executing assembly, while the version lines above use the entry
        ' assembly.
        For Each s In System.Reflection.Assembly.GetExecutingAssembly.GetReferencedAssemblies
            TextBox1.Text &= vbCrLf & s.Name & " ver: " & s.Version.ToString
        Next
    End Sub
End Class
