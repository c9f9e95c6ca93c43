' Fills the form's caption and its numbered labels with text taken from one row of the shared
' rsLanguage recordset. ReadText walks the recordset from its first row and uses the first row
' whose Language column equals mRecipe.m_FileExt. It copies the Form column into the window title
' and columns Label1 to Label209 into the labels of the same number, then returns. If no row
' matches, the recordset is handed to mRecipe.MakeNewRecordset together with the literal "English"
' and m_FileExt. In that case no label text is changed by this call.
Imports System.Data.OleDb

Imports Microsoft.Office.Interop

Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing and reads no arguments; everything it needs comes from the form-level
    ''' rsLanguage recordset and mRecipe.m_FileExt, both of which must be set before it is called.
    ''' Only the first matching row is ever used, so duplicate rows for the same language after it
    ''' have no effect.
    ''' </summary>
    Sub ReadText()
        ' With Resume Next, every failing statement is passed over and the next one runs. A
        ' missing column, or a value that cannot be turned into label text, leaves that one
        ' control with its previous text while the rest are still filled.
        On Error Resume Next
        ' The same recordset object is scanned here and, when nothing matches, passed on to
        ' mRecipe below. Its current row is therefore moved by this method: it is left on the
        ' matched row, or at EOF if none matched.
        With rsLanguage
            ' Rewinding is needed because an earlier call or other code may have left the cursor
            ' on a later row; without it, rows before that point would never be compared. On an
            ' empty recordset this call fails, the error is passed over, EOF is already true, and
            ' control drops straight to the MakeNewRecordset call.
            .MoveFirst()
            ' The loop ends either by Exit Sub on a match or by reaching EOF. Only the EOF route
            ' leads to the fallback below.
            Do While .EOF = False
                ' Example: with rows whose Language values are "A", "B", "B" and m_FileExt equal
                ' to "B", row one fails this test and MoveNext runs. Row two matches, all captions
                ' are copied from it and the method exits, so row three is never read. With
                ' m_FileExt equal to "C" no row matches and the loop ends at EOF.
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    ' The Form column supplies the window title; it is the only column not named
                    ' after a label.
                    Me.Text = .Fields("Form").Value
                    ' Each column name matches the control of the same number, so Label1 takes
                    ' column Label1, and so on up to Label209. Adding a label to the form needs
                    ' both a new column in the language table and a new line here. Without those,
                    ' the label keeps whatever text it had.
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Label8.Text = .Fields("Label8").Value
                    Label9.Text = .Fields("Label9").Value
                    Label10.Text = .Fields("Label10").Value
                    Label11.Text = .Fields("Label11").Value
                    Label12.Text = .Fields("Label12").Value
                    Label13.Text = .Fields("Label13").Value
                    Label14.Text = .Fields("Label14").Value
                    Label15.Text = .Fields("Label15").Value
                    Label16.Text = .Fields("Label16").Value
                    Label17.Text = .Fields("Label17").Value
                    Label18.Text = .Fields("Label18").Value
                    Label19.Text = .Fields("Label19").Value
                    Label20.Text = .Fields("Label20").Value
                    Label21.Text = .Fields("Label21").Value
                    Label22.Text = .Fields("Label22").Value
                    Label23.Text = .Fields("Label23").Value
                    Label24.Text = .Fields("Label24").Value
                    Label25.Text = .Fields("Label25").Value
                    Label26.Text = .Fields("Label26").Value
                    Label27.Text = .Fields("Label27").Value
                    Label28.Text = .Fields("Label28").Value
                    Label29.Text = .Fields("Label29").Value
                    Label30.Text = .Fields("Label30").Value
                    Label31.Text = .Fields("Label31").Value
                    Label32.Text = .Fields("Label32").Value
                    Label33.Text = .Fields("Label33").Value
                    Label34.Text = .Fields("Label34").Value
                    Label35.Text = .Fields("Label35").Value
                    Label36.Text = .Fields("Label36").Value
                    Label37.Text = .Fields("Label37").Value
                    Label38.Text = .Fields("Label38").Value
                    Label39.Text = .Fields("Label39").Value
                    Label40.Text = .Fields("Label40").Value
                    Label41.Text = .Fields("Label41").Value
                    Label42.Text = .Fields("Label42").Value
                    Label43.Text = .Fields("Label43").Value
                    Label44.Text = .Fields("Label44").Value
                    ' The assignments do not depend on one another, so their order does not
                    ' matter. A failure at any one of them is skipped by Resume Next without
                    ' stopping the rest.
                    Label45.Text = .Fields("Label45").Value
                    Label46.Text = .Fields("Label46").Value
                    Label47.Text = .Fields("Label47").Value
                    Label48.Text = .Fields("Label48").Value
                    Label49.Text = .Fields("Label49").Value
                    Label50.Text = .Fields("Label50").Value
                    Label51.Text = .Fields("Label51").Value
                    Label52.Text = .Fields("Label52").Value
                    Label53.Text = .Fields("Label53").Value
                    Label54.Text = .Fields("Label54").Value
                    Label55.Text = .Fields("Label55").Value
                    Label56.Text = .Fields("Label56").Value
                    Label57.Text = .Fields("Label57").Value
                    Label58.Text = .Fields("Label58").Value
                    Label59.Text = .Fields("Label59").Value
                    Label60.Text = .Fields("Label60").Value
                    Label61.Text = .Fields("Label61").Value
                    Label62.Text = .Fields("Label62").Value
                    Label63.Text = .Fields("Label63").Value
                    Label64.Text = .Fields("Label64").Value
                    Label65.Text = .Fields("Label65").Value
                    Label66.Text = .Fields("Label66").Value
                    Label67.Text = .Fields("Label67").Value
                    Label68.Text = .Fields("Label68").Value
                    Label69.Text = .Fields("Label69").Value
                    Label70.Text = .Fields("Label70").Value
                    Label71.Text = .Fields("Label71").Value
                    Label72.Text = .Fields("Label72").Value
                    Label73.Text = .Fields("Label73").Value
                    Label74.Text = .Fields("Label74").Value
                    Label75.Text = .Fields("Label75").Value
                    Label76.Text = .Fields("Label76").Value
                    Label77.Text = .Fields("Label77").Value
                    Label78.Text = .Fields("Label78").Value
                    Label79.Text = .Fields("Label79").Value
                    Label80.Text = .Fields("Label80").Value
                    Label81.Text = .Fields("Label81").Value
                    Label82.Text = .Fields("Label82").Value
                    Label83.Text = .Fields("Label83").Value
                    Label84.Text = .Fields("Label84").Value
                    Label85.Text = .Fields("Label85").Value
                    Label86.Text = .Fields("Label86").Value
                    Label87.Text = .Fields("Label87").Value
                    Label88.Text = .Fields("Label88").Value
                    Label89.Text = .Fields("Label89").Value
                    Label90.Text = .Fields("Label90").Value
                    Label91.Text = .Fields("Label91").Value
                    Label92.Text = .Fields("Label92").Value
                    Label93.Text = .Fields("Label93").Value
                    Label94.Text = .Fields("Label94").Value
                    Label95.Text = .Fields("Label95").Value
                    Label96.Text = .Fields("Label96").Value
                    Label97.Text = .Fields("Label97").Value
                    Label98.Text = .Fields("Label98").Value
                    Label99.Text = .Fields("Label99").Value
                    Label100.Text = .Fields("Label100").Value
                    Label101.Text = .Fields("Label101").Value
                    Label102.Text = .Fields("Label102").Value
                    Label103.Text = .Fields("Label103").Value
                    Label104.Text = .Fields("Label104").Value
                    ' Values are assigned straight from the field to Text, so whatever conversion
                    ' the field value allows is what the label shows. No trimming or default text
                    ' is applied here.
                    Label105.Text = .Fields("Label105").Value
                    Label106.Text = .Fields("Label106").Value
                    Label107.Text = .Fields("Label107").Value
                    Label108.Text = .Fields("Label108").Value
                    Label109.Text = .Fields("Label109").Value
                    Label110.Text = .Fields("Label110").Value
                    Label111.Text = .Fields("Label111").Value
                    Label112.Text = .Fields("Label112").Value
                    Label113.Text = .Fields("Label113").Value
                    Label114.Text = .Fields("Label114").Value
                    Label115.Text = .Fields("Label115").Value
                    Label116.Text = .Fields("Label116").Value
                    Label117.Text = .Fields("Label117").Value
                    Label118.Text = .Fields("Label118").Value
                    Label119.Text = .Fields("Label119").Value
                    Label120.Text = .Fields("Label120").Value
                    Label121.Text = .Fields("Label121").Value
                    Label122.Text = .Fields("Label122").Value
                    Label123.Text = .Fields("Label123").Value
                    Label124.Text = .Fields("Label124").Value
                    Label125.Text = .Fields("Label125").Value
                    Label126.Text = .Fields("Label126").Value
                    Label127.Text = .Fields("Label127").Value
                    Label128.Text = .Fields("Label128").Value
                    Label129.Text = .Fields("Label129").Value
                    Label130.Text = .Fields("Label130").Value
                    Label131.Text = .Fields("Label131").Value
                    Label132.Text = .Fields("Label132").Value
                    Label133.Text = .Fields("Label133").Value
                    Label134.Text = .Fields("Label134").Value
                    Label135.Text = .Fields("Label135").Value
                    Label136.Text = .Fields("Label136").Value
                    Label137.Text = .Fields("Label137").Value
                    Label138.Text = .Fields("Label138").Value
                    Label139.Text = .Fields("Label139").Value
                    Label140.Text = .Fields("Label140").Value
                    Label141.Text = .Fields("Label141").Value
                    Label142.Text = .Fields("Label142").Value
                    Label143.Text = .Fields("Label143").Value
                    Label144.Text = .Fields("Label144").Value
                    Label145.Text = .Fields("Label145").Value
                    Label146.Text = .Fields("Label146").Value
                    Label147.Text = .Fields("Label147").Value
                    Label148.Text = .Fields("Label148").Value
                    Label149.Text = .Fields("Label149").Value
                    Label150.Text = .Fields("Label150").Value
                    Label151.Text = .Fields("Label151").Value
                    Label152.Text = .Fields("Label152").Value
                    Label153.Text = .Fields("Label153").Value
                    Label154.Text = .Fields("Label154").Value
                    Label155.Text = .Fields("Label155").Value
                    Label156.Text = .Fields("Label156").Value
                    Label157.Text = .Fields("Label157").Value
                    Label158.Text = .Fields("Label158").Value
                    Label159.Text = .Fields("Label159").Value
                    Label160.Text = .Fields("Label160").Value
                    Label161.Text = .Fields("Label161").Value
                    Label162.Text = .Fields("Label162").Value
                    Label163.Text = .Fields("Label163").Value
                    Label164.Text = .Fields("Label164").Value
                    Label165.Text = .Fields("Label165").Value
                    Label166.Text = .Fields("Label166").Value
                    Label167.Text = .Fields("Label167").Value
                    Label168.Text = .Fields("Label168").Value
                    Label169.Text = .Fields("Label169").Value
                    Label170.Text = .Fields("Label170").Value
                    Label171.Text = .Fields("Label171").Value
                    Label172.Text = .Fields("Label172").Value
                    Label173.Text = .Fields("Label173").Value
                    Label174.Text = .Fields("Label174").Value
                    Label175.Text = .Fields("Label175").Value
                    Label176.Text = .Fields("Label176").Value
                    Label177.Text = .Fields("Label177").Value
                    Label178.Text = .Fields("Label178").Value
                    Label179.Text = .Fields("Label179").Value
                    Label180.Text = .Fields("Label180").Value
                    Label181.Text = .Fields("Label181").Value
                    Label182.Text = .Fields("Label182").Value
                    Label183.Text = .Fields("Label183").Value
                    Label184.Text = .Fields("Label184").Value
                    Label185.Text = .Fields("Label185").Value
                    Label186.Text = .Fields("Label186").Value
                    Label187.Text = .Fields("Label187").Value
                    Label188.Text = .Fields("Label188").Value
                    Label189.Text = .Fields("Label189").Value
                    Label190.Text = .Fields("Label190").Value
                    Label191.Text = .Fields("Label191").Value
                    Label192.Text = .Fields("Label192").Value
                    Label193.Text = .Fields("Label193").Value
                    Label194.Text = .Fields("Label194").Value
                    Label195.Text = .Fields("Label195").Value
                    Label196.Text = .Fields("Label196").Value
                    Label197.Text = .Fields("Label197").Value
                    Label198.Text = .Fields("Label198").Value
                    Label199.Text = .Fields("Label199").Value
                    Label200.Text = .Fields("Label200").Value
                    Label201.Text = .Fields("Label201").Value
                    Label202.Text = .Fields("Label202").Value
                    Label203.Text = .Fields("Label203").Value
                    Label204.Text = .Fields("Label204").Value
                    Label205.Text = .Fields("Label205").Value
                    Label206.Text = .Fields("Label206").Value
                    Label207.Text = .Fields("Label207").Value
                    Label208.Text = .Fields("Label208").Value
                    ' Label209 is the last column read. Any further columns in the row are ignored
                    ' by this method.
                    Label209.Text = .Fields("Label209").Value
                    ' Leaving here stops the scan at the first match and also skips the
                    ' MakeNewRecordset fallback, which must run only when no row was found.
                    Exit Sub
                End If
                ' The cursor advances only for rows that did not match, so the matched row stays
                ' current once the method returns.
                .MoveNext()
            Loop
        End With

        ' Reached only after the loop has run out of rows without a match, including the
        ' empty-recordset case. The current m_FileExt and the literal "English" are passed along
        ' with the recordset. ReadText does not scan again afterwards, so the labels keep the text
        ' they had before this call.
        mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)

    End Sub

End Class
