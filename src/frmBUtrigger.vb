''' <summary>
''' Shown from btnBU1-3 after channel TargetChannel was swapped to its backup sensor. "Make
''' permanent" acknowledges the swap, so the button stays hidden on the next start.
''' </summary>
Public Class frmBUtrigger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so the caller sets it before showing the form. Load reads setting "Sensor" &amp;
    ''' TargetChannel, and the button reads "Ch" &amp; TargetChannel &amp; "BUSensorTriggered"; for
    ''' channel 2 these are Sensor2 and Ch2BUSensorTriggered.
    ''' </summary>
    Public Shared TargetChannel As Integer
    ''' <summary>
    ''' Load resets this to False on every showing, and only the Make permanent button sets it True,
    ''' after the setting is saved. The caller should read it after the form closes.
    ''' </summary>
    Public Shared MakePermanent As Boolean

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPermanent As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPermanent = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 60)
        '
        'btnPermanent
        '
        Me.btnPermanent.Location = New System.Drawing.Point(176, 76)
        Me.btnPermanent.Name = "btnPermanent"
        Me.btnPermanent.Size = New System.Drawing.Size(115, 23)
        Me.btnPermanent.Text = "Make permanent"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(297, 76)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        '
        'frmBUtrigger
        '
        Me.ClientSize = New System.Drawing.Size(384, 111)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnPermanent)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmBUtrigger"
        Me.Text = "Backup Sensor Activated"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmBUtrigger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MakePermanent = False
        Label1.Text = "Channel " & TargetChannel & " now runs on its backup sensor: " & CStr(Settings1.Default("Sensor" & TargetChannel))
    End Sub

    Private Sub btnPermanent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPermanent.Click
        ' The flag is cleared and saved to disk at once. Cancel and closing the window leave it as
        ' it was.
        Settings1.Default("Ch" & TargetChannel & "BUSensorTriggered") = False
        Settings1.Default.Save()
        MakePermanent = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
