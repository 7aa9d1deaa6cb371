''' <summary>
''' All tab text is fixed in InitializeComponent; nothing updates it at runtime.
''' </summary>
Public Class frmTips

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
