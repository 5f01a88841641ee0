Imports System.Reflection
Imports System.Runtime.Serialization

Public Class frmMain
    Private _assembly As Assembly = Nothing


    Private Sub txtAssemblyPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssemblyPath.TextChanged

        ' Clearing the list drops the selection, so the button is disabled until a new type is
        ' picked.
        btnCreateInstance.Enabled = False
        lstSystemTypes.Enabled = False
        lstSystemTypes.Items.Clear()

        ' This fires on every keystroke, so types are loaded only once the text names an existing
        ' file. Until then the list stays cleared and disabled.
        If IO.File.Exists(txtAssemblyPath.Text) Then
            lstSystemTypes.Enabled = True
            Try
                LoadSystemTypes()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub LoadSystemTypes()
        _assembly = Assembly.LoadFile(txtAssemblyPath.Text)

        lstSystemTypes.Items.Clear()

        ' iterate on the Types in the assembly

        ' populate listbox with the fullname of the types in the assembly
        For Each x As Type In _assembly.GetTypes
            ' Skips types whose full name contains ".My.", such as the generated settings and
            ' resources helpers.
            If Not x.FullName.Contains(".My.") Then
                lstSystemTypes.Items.Add(x.FullName)
            End If
        Next

    End Sub

    Private Sub btnPickAssembly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickAssembly.Click

        Dim ofdChooseFile As New OpenFileDialog
        With ofdChooseFile
            .Filter = "Class Libraries *.dll|*.dll|Executables *.exe|*.exe"
            .FilterIndex = 0
            .DefaultExt = "exe"
            .Multiselect = False
            .CheckFileExists = True
            .CheckPathExists = True

            If .ShowDialog = DialogResult.OK Then
                txtAssemblyPath.Text = .FileName
            Else
                MsgBox("A valid Assembly was not specified.")
            End If
        End With

    End Sub

    Private Sub lstSystemTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSystemTypes.SelectedIndexChanged

        If lstSystemTypes.SelectedItem IsNot Nothing Then
            btnCreateInstance.Enabled = True
        End If

    End Sub

    Private Sub btnCreateInstance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateInstance.Click

        Dim objInstance As Object = Nothing
        Try
            ' Reflection runs the public parameterless constructor. The other branch skips all
            ' constructors and field initializers, so every field starts as zero or Nothing.
            If radReflection.Checked Then
                ' this example assumes that we saw the Type "MyExternalAssembly.AnyObject" in the list box
                ' that we saw when we loaded the Assembly.
                _assembly.CreateInstance("MyExternalAssembly.AnyObject")

                ' A more Generic Way is to create an instance of the Type the user selects of the ListBox
                objInstance = _assembly.CreateInstance(CStr(lstSystemTypes.SelectedItem))


            Else
                ' The type Name can be gotten either from looking at the Type with Reflection as was done
                ' in the sample application above, or whatever the user has access to in his/her Site -- I recommend Reflection!

                Dim objType As Type = _assembly.GetType(CStr(lstSystemTypes.SelectedItem))

                'The Type Information is not burning in IL so the class constructor will not be invoked.
                objInstance = FormatterServices.GetUninitializedObject(objType)
            End If
        Catch ex As System.Reflection.TargetInvocationException
            ' Exceptions thrown inside the type's constructor arrive wrapped, so the inner message
            ' is the useful one. This Catch must stay above the general one, because the first
            ' matching Catch wins.
            MsgBox(ex.InnerException.Message)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs even when creation fails, so a failed attempt leaves the grid empty instead of
            ' showing the previous object.
            PropertyGrid1.SelectedObject = objInstance
        End Try

    End Sub
End Class
