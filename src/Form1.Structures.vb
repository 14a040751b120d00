' Two private value structures nested in Form1, each pairing an Integer No with several Double
' fields.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' 常時使うクラス設定
    ''' </summary>

    '地震時=所定
    Private Structure jyousai
        Dim No As Integer
        Dim hani_x As Double
        Dim hani_y As Double
        ''' <summary>
        ''' jyouji and jisinji keep separate values for the 常時 and 地震時 cases.
        ''' </summary>
        Dim jyouji As Double
        Dim jisinji As Double
    End Structure
    Private Structure tanjyu
        ''' <summary>
        ''' Unlike jyousai, these fields are Private, so only code inside tanjyu can read or set
        ''' them.
        ''' </summary>
        Private No As Integer
        Private jyougen As Double
        Private kuutyuu As Double
        Private suityuu As Double
    End Structure
End Class
