Imports System.Windows.Forms

Public Class frmPermission
    ''' <summary>
    ''' Starts with "not agree" selected. If the checked state changes, RadioNotAgree_CheckedChanged
    ''' runs and disables BtnOk.
    ''' </summary>
    Private Sub frmPermission_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'ラジオボタンの初期化を行う
        RadioAgree.Checked = False
        RadioNotAgree.Checked = True

    End Sub

    ''' <summary>
    ''' Runs on every change to RadioAgree's checked state.
    ''' </summary>
    Private Sub RadioAgree_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioAgree.CheckedChanged
        '実行ボタンを押下可能にする
        BtnOk.Enabled = True

    End Sub

    Private Sub RadioNotAgree_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioNotAgree.CheckedChanged
        '実行ボタンを押下不可能にする
        BtnOk.Enabled = False

    End Sub

    ''' <summary>
    ''' m_Agree is set before Close so that code after the form closes can read the user's choice.
    ''' </summary>
    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        '同意ボタンを押下
        'フラグを設定し、画面を終了します
        m_Agree = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancelling always records that the user did not agree.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        '取消ボタンを押下
        'フラグを設定し、画面を終了します
        m_Agree = False
        Me.Close()
    End Sub
End Class
