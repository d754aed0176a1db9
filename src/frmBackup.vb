''' <summary>
''' Picks the backup sensor for channel TargetChannel from the sensors Form1 hands over in
''' myString. OK saves the pick as that channel's backup; Cancel or closing saves nothing.
''' </summary>
Public Class frmBackup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This form only ever sets it to True, when closing without OK, and never sets it to False. A
    ''' value left from an earlier showing therefore stays until something else clears it.
    ''' </summary>
    Public Shared BUcancelled As Boolean
    Public Shared ReturnString As String
    ''' <summary>
    ''' Must be assigned before the form loads, because For Each over Nothing throws. Empty entries
    ''' are skipped, so an all-empty array gives an empty list.
    ''' </summary>
    Public Shared myString() As String
    Public Shared TargetChannel As Integer

    ''' <summary>
    ''' An instance field, so it starts False for each new form. Only OK sets it, which lets
    ''' FormClosing tell OK apart from Cancel and the title-bar close.
    ''' </summary>
    Private Accepted As Boolean

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBackup As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBackup = New System.Windows.Forms.ListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 20)
        '
        'ListBackup
        '
        Me.ListBackup.Location = New System.Drawing.Point(12, 32)
        Me.ListBackup.Name = "ListBackup"
        Me.ListBackup.Size = New System.Drawing.Size(360, 120)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(216, 160)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(297, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        '
        'frmBackup
        '
        Me.ClientSize = New System.Drawing.Size(384, 195)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBackup)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmBackup"
        Me.Text = "Backup Sensor"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Select the backup sensor for Channel " & TargetChannel
        For Each entry As String In myString
            If entry <> "" Then ListBackup.Items.Add(entry)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With nothing selected, OK does nothing: no setting is saved and the form stays open.
        If ListBackup.SelectedItem Is Nothing Then Exit Sub
        ReturnString = CStr(ListBackup.SelectedItem)
        ' For TargetChannel 3 this writes Ch3BUSensor as the chosen text and Ch3BUSensorAssigned
        ' as True, and saves both before closing.
        Settings1.Default("Ch" & TargetChannel & "BUSensor") = ReturnString
        Settings1.Default("Ch" & TargetChannel & "BUSensorAssigned") = True
        Settings1.Default.Save()
        Accepted = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmBackup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs for every way of closing, including after OK. That is why OK sets Accepted
        ' before it calls Me.Close.
        If Not Accepted Then BUcancelled = True
    End Sub
End Class
