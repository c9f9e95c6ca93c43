Imports System.IO
''' <summary>
''' This form is filled from the assembly information on load. The Version label's designer text is
''' the format string, so version 2.5 shows as "Version 2.05".
''' </summary>
Public NotInheritable Class frmSplashScreen

    'Changes to the Main Application text, Version info and Copywrite information are done by clicking the AssemblyInfo. 
    '  VB:  Under Project Properties --> 'Make Assembly Information' tabs or in the Solutions Explorer by expanding 
    '   "My Project" directory to "AssemblyInfo.vb" file.

    '        My.Application refers to the Application Information available when  
    ' in Project Properties -->  under 'Make Assembly Information' tabs.
    ' Change values in the Assembly Information dialog box to tailor this splash
    ' screen to your application.

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set up the dialog text at runtime according to the application's assembly information.  

        'Title of the application.
        If My.Application.Info.Title <> "" Then
            ' VB treats Nothing as equal to "", so a missing or empty title falls back to the
            ' assembly name without its extension.
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'If the application title is missing, use the application name.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        'Format the version information using the text set into the  Version control at design time as the
        '   formatting string.  This allows for effective localization if desired.
        '   Build and Revision information could be included by using the major, minor, build and revision 
        '   properties in My.Application.Info.

        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        'Copyright info.
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
