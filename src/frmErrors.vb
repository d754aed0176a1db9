''' <summary>
''' Message log window: shows the whole log that Form1 hands over in errorString.
''' </summary>
Public Class frmErrors
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown. Later changes do not reach a
    ''' window that is already open.
    ''' </summary>
    Public Shared errorString As String

    Friend WithEvents tboxErrors As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tboxErrors = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tboxErrors
        '
        Me.tboxErrors.Location = New System.Drawing.Point(12, 12)
        Me.tboxErrors.Multiline = True
        Me.tboxErrors.Name = "tboxErrors"
        Me.tboxErrors.ReadOnly = True
        Me.tboxErrors.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tboxErrors.Size = New System.Drawing.Size(560, 380)
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(497, 400)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "Close"
        '
        'frmErrors
        '
        Me.ClientSize = New System.Drawing.Size(584, 435)
        Me.Controls.Add(Me.tboxErrors)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmErrors"
        Me.Text = "Message Log"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub frmErrors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tboxErrors.Text = errorString
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
