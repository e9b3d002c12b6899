Public Class Form2

    Public Shared Property Form2Instance() As Form2
        Get
            Return m_Form2Instance
        End Get
        Set(ByVal value As Form2)
            m_Form2Instance = value
        End Set
    End Property
    Private Shared m_Form2Instance As Form2

    ''' <summary>
    ''' "OK" only after the OK button; Form1_Activated copies the cover text only then.
    ''' </summary>
    Public Property OKText() As String

    ''' <summary>
    ''' The six cover lines, taken from the text boxes when OK is pressed, so that Form1 can
    ''' still read them after this form has closed and its controls are disposed.
    ''' </summary>
    Public Property TextBox1Text() As String
    Public Property TextBox2Text() As String
    Public Property TextBox3Text() As String
    Public Property TextBox4Text() As String
    Public Property TextBox5Text() As String
    Public Property TextBox6Text() As String

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form1 がこのフォームの文字を読めるようにする
        Form2Instance = Me
        '今の表紙の文字を表示
        TextBox1.Text = Form1.Form1Instance.TextBox1Text
        TextBox2.Text = Form1.Form1Instance.TextBox2Text
        TextBox3.Text = Form1.Form1Instance.TextBox3Text
        TextBox4.Text = Form1.Form1Instance.TextBox4Text
        TextBox5.Text = Form1.Form1Instance.TextBox5Text
        TextBox6.Text = Form1.Form1Instance.TextBox6Text
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        TextBox1Text = TextBox1.Text
        TextBox2Text = TextBox2.Text
        TextBox3Text = TextBox3.Text
        TextBox4Text = TextBox4.Text
        TextBox5Text = TextBox5.Text
        TextBox6Text = TextBox6.Text
        OKText = "OK"
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
