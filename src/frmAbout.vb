Option Strict Off
Option Explicit On
''' <summary>
''' A dialog whose labels are filled from the running assembly's attributes when it loads; its OK
''' button closes it.
''' </summary>
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the program's title, version, copyright and description from its assembly.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        lblTitle.Text = My.Application.Info.Title
        ' Version.ToString joins the parts of the assembly version with dots.
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
        lblDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
