Imports ADODB
Imports System.Windows.Forms.ToolStrip
Imports Microsoft.Office.Interop
Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the captions of the labels, group boxes, tab pages and buttons from the row of
    ''' rsLanguage2 whose Language equals m_FileExt. When no such row exists, the form keeps its
    ''' current captions and MakeNewRecordset is called instead.
    ''' </summary>
    Public Sub ReadText2()
        ' rsLanguage2 must already be open, with a Language column and a column for every caption
        ' read below. This method only reads the recordset and moves its cursor. It never opens or
        ' closes it.
        With rsLanguage2
            ' The scan restarts from the first row on each call, because an earlier call can leave
            ' the cursor on a matching row. An empty recordset makes MoveFirst raise an error.
            ' This method has no error handler, so that error passes to the caller and no caption
            ' changes.
            .MoveFirst()
            Do While Not .EOF
                ' The whole Language value must equal m_FileExt. A row whose value differs even by
                ' a trailing space is skipped, and if no row matches, the fallback after the loop
                ' runs.
                If .Fields("Language").Value = m_FileExt Then

                    ' Each column name matches its control name one-to-one. A new control needs a
                    ' column of the same name in every language row, or the Fields lookup fails. A
                    ' Null value cannot be converted to a String. Either failure stops the method
                    ' partway, so earlier controls show the new language while later ones keep
                    ' their old text.
                    Label210.Text = .Fields("Label210").Value
                    ' The label columns run from Label210 to Label286 with no gaps, 77 in all.
                    ' When one lookup fails, the point it stops at follows this order, so every
                    ' label above it has already changed.
                    Label211.Text = .Fields("Label211").Value
                    Label212.Text = .Fields("Label212").Value
                    Label213.Text = .Fields("Label213").Value
                    Label214.Text = .Fields("Label214").Value
                    Label215.Text = .Fields("Label215").Value
                    Label216.Text = .Fields("Label216").Value
                    Label217.Text = .Fields("Label217").Value
                    Label218.Text = .Fields("Label218").Value
                    Label219.Text = .Fields("Label219").Value
                    Label220.Text = .Fields("Label220").Value
                    Label221.Text = .Fields("Label221").Value
                    Label222.Text = .Fields("Label222").Value
                    Label223.Text = .Fields("Label223").Value
                    Label224.Text = .Fields("Label224").Value
                    Label225.Text = .Fields("Label225").Value
                    Label226.Text = .Fields("Label226").Value
                    Label227.Text = .Fields("Label227").Value
                    Label228.Text = .Fields("Label228").Value
                    Label229.Text = .Fields("Label229").Value
                    Label230.Text = .Fields("Label230").Value
                    Label231.Text = .Fields("Label231").Value
                    Label232.Text = .Fields("Label232").Value
                    Label233.Text = .Fields("Label233").Value
                    Label234.Text = .Fields("Label234").Value
                    Label235.Text = .Fields("Label235").Value
                    Label236.Text = .Fields("Label236").Value
                    Label237.Text = .Fields("Label237").Value
                    Label238.Text = .Fields("Label238").Value
                    Label239.Text = .Fields("Label239").Value
                    Label240.Text = .Fields("Label240").Value
                    Label241.Text = .Fields("Label241").Value
                    Label242.Text = .Fields("Label242").Value
                    Label243.Text = .Fields("Label243").Value
                    Label244.Text = .Fields("Label244").Value
                    Label245.Text = .Fields("Label245").Value
                    Label246.Text = .Fields("Label246").Value
                    Label247.Text = .Fields("Label247").Value
                    Label248.Text = .Fields("Label248").Value
                    Label249.Text = .Fields("Label249").Value
                    Label250.Text = .Fields("Label250").Value
                    Label251.Text = .Fields("Label251").Value
                    Label252.Text = .Fields("Label252").Value
                    Label253.Text = .Fields("Label253").Value
                    Label254.Text = .Fields("Label254").Value
                    Label255.Text = .Fields("Label255").Value
                    Label256.Text = .Fields("Label256").Value
                    Label257.Text = .Fields("Label257").Value
                    Label258.Text = .Fields("Label258").Value
                    Label259.Text = .Fields("Label259").Value
                    Label260.Text = .Fields("Label260").Value
                    Label261.Text = .Fields("Label261").Value
                    Label262.Text = .Fields("Label262").Value
                    Label263.Text = .Fields("Label263").Value
                    Label264.Text = .Fields("Label264").Value
                    Label265.Text = .Fields("Label265").Value
                    Label266.Text = .Fields("Label266").Value
                    Label267.Text = .Fields("Label267").Value
                    Label268.Text = .Fields("Label268").Value
                    Label269.Text = .Fields("Label269").Value
                    Label270.Text = .Fields("Label270").Value
                    Label271.Text = .Fields("Label271").Value
                    Label272.Text = .Fields("Label272").Value
                    Label273.Text = .Fields("Label273").Value
                    Label274.Text = .Fields("Label274").Value
                    Label275.Text = .Fields("Label275").Value
                    Label276.Text = .Fields("Label276").Value
                    Label277.Text = .Fields("Label277").Value
                    Label278.Text = .Fields("Label278").Value
                    Label279.Text = .Fields("Label279").Value
                    Label280.Text = .Fields("Label280").Value
                    Label281.Text = .Fields("Label281").Value
                    Label282.Text = .Fields("Label282").Value
                    Label283.Text = .Fields("Label283").Value
                    Label284.Text = .Fields("Label284").Value
                    Label285.Text = .Fields("Label285").Value
                    Label286.Text = .Fields("Label286").Value

                    '''''''Frames
                    Frame1.Text = .Fields("Frame1").Value
                    ' Group boxes Frame1 to Frame25 get their captions the same way, from 25
                    ' columns with matching names.
                    Frame2.Text = .Fields("Frame2").Value
                    Frame3.Text = .Fields("Frame3").Value
                    Frame4.Text = .Fields("Frame4").Value
                    Frame5.Text = .Fields("Frame5").Value
                    Frame6.Text = .Fields("Frame6").Value
                    Frame7.Text = .Fields("Frame7").Value
                    Frame8.Text = .Fields("Frame8").Value
                    Frame9.Text = .Fields("Frame9").Value
                    Frame10.Text = .Fields("Frame10").Value
                    Frame11.Text = .Fields("Frame11").Value
                    Frame12.Text = .Fields("Frame12").Value
                    Frame13.Text = .Fields("Frame13").Value
                    Frame14.Text = .Fields("Frame14").Value
                    Frame15.Text = .Fields("Frame15").Value
                    Frame16.Text = .Fields("Frame16").Value
                    Frame17.Text = .Fields("Frame17").Value
                    Frame18.Text = .Fields("Frame18").Value
                    Frame19.Text = .Fields("Frame19").Value
                    Frame20.Text = .Fields("Frame20").Value
                    Frame21.Text = .Fields("Frame21").Value
                    Frame22.Text = .Fields("Frame22").Value
                    Frame23.Text = .Fields("Frame23").Value
                    Frame24.Text = .Fields("Frame24").Value
                    Frame25.Text = .Fields("Frame25").Value

                    ' The tab page captions come from columns TabPage1 to TabPage27. Each tab
                    ' needs its own column.
                    TabPage1.Text = .Fields("TabPage1").Value
                    TabPage2.Text = .Fields("TabPage2").Value
                    TabPage3.Text = .Fields("TabPage3").Value
                    TabPage4.Text = .Fields("TabPage4").Value
                    TabPage5.Text = .Fields("TabPage5").Value
                    TabPage6.Text = .Fields("TabPage6").Value
                    TabPage7.Text = .Fields("TabPage7").Value
                    TabPage8.Text = .Fields("TabPage8").Value
                    TabPage9.Text = .Fields("TabPage9").Value
                    TabPage10.Text = .Fields("TabPage10").Value
                    TabPage11.Text = .Fields("TabPage11").Value
                    TabPage12.Text = .Fields("TabPage12").Value
                    TabPage13.Text = .Fields("TabPage13").Value
                    TabPage14.Text = .Fields("TabPage14").Value
                    TabPage15.Text = .Fields("TabPage15").Value
                    TabPage16.Text = .Fields("TabPage16").Value
                    TabPage17.Text = .Fields("TabPage17").Value
                    TabPage18.Text = .Fields("TabPage18").Value
                    TabPage19.Text = .Fields("TabPage19").Value
                    TabPage20.Text = .Fields("TabPage20").Value
                    TabPage21.Text = .Fields("TabPage21").Value
                    TabPage22.Text = .Fields("TabPage22").Value
                    TabPage23.Text = .Fields("TabPage23").Value
                    TabPage24.Text = .Fields("TabPage24").Value
                    TabPage25.Text = .Fields("TabPage25").Value
                    TabPage26.Text = .Fields("TabPage26").Value
                    TabPage27.Text = .Fields("TabPage27").Value

                    ' Button captions are keyed by the button's own name, not by a number.
                    cmdRecipes.Text = .Fields("cmdRecipes").Value
                    cmdShowBeverage.Text = .Fields("cmdShowBeverage").Value
                    ' The seven button columns are read last, so any failure in the label, frame
                    ' or tab blocks leaves every button caption unchanged.
                    cmdDrinksInfo.Text = .Fields("cmdDrinksInfo").Value
                    cmdSendInvitation.Text = .Fields("cmdSendInvitation").Value
                    cmdPreview.Text = .Fields("cmdPreview").Value
                    cmdTransferToOutlook.Text = .Fields("cmdTransferToOutlook").Value
                    cmdCalcSumParty.Text = .Fields("cmdCalcSumParty").Value

                    ' Leaving here skips the clean-up and the fallback below, so only the first
                    ' row whose Language matches is applied, and the shared recordset stays
                    ' positioned on that row.
                    Exit Sub
                End If
                ' A row for another language is passed over without touching any control. When the
                ' last row has been checked, EOF ends the loop and control falls through to the
                ' fallback call.
                .MoveNext()
            Loop
        End With

        ' Control reaches this call only when no row matched m_FileExt. The call is passed
        ' rsLanguage, "English" and m_FileExt.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub
End Class
