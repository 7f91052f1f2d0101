Public NotInheritable Class about

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set the title of myApp form. 
        'In order to change the title of the form, use the Application tab on the Project Designer 
        'to change the value of the AssemblyTitle field.
        If My.Application.Info.Title <> "" Then
            Me.Text = String.Format("About su {0}", My.Application.Info.Title)
        Else
            ' Assembly name is used when no title is set; dots in it count as an extension, so
            ' "My.App" shows as "My".
            Me.Text = String.Format("About su {0}", System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        End If

        ' Set all labels
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString())
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    ''' <summary>
    ''' Enter and Esc also click this button, since the designer makes it both AcceptButton and
    ''' CancelButton.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        'OK, form is being closed
        Me.Close()
    End Sub

End Class
