Imports System.ComponentModel

''' <summary>
''' Loads a form's own resources (ForceEnd.Form1.resources for Form1) into the form ($this) and
''' into every control on it, nested ones included.
''' </summary>
Module ResourceLoader
    Sub load_resources(form As Form)
        Dim resources As New ComponentResourceManager(form.GetType())
        resources.ApplyResources(form, "$this")
        load_resources(resources, form.Controls)
    End Sub

    Private Sub load_resources(resources As ComponentResourceManager, controls As Control.ControlCollection)
        For Each control As Control In controls
            resources.ApplyResources(control, control.Name)
            load_resources(resources, control.Controls)
        Next
    End Sub
End Module
