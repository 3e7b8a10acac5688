''' <summary>
''' Lets the user view and edit concrete cover distances in millimetres, while the shared culvert
''' object keeps them in inches. On load, and after defaults are restored, each of the seven stored
''' inch values is multiplied by 25.4 and rounded to a whole millimetre for display. Each box writes
''' back only when it loses focus, dividing by 25.4 and rounding to two decimals. The culvert object
''' therefore changes with each edit, not when the form closes. Restore Defaults overwrites all
''' seven stored values and then refreshes the boxes from them.
''' </summary>
Public Class frm_15_MetricConcreteCoverDimensions


    Private Sub btn_RestoreDefaults_Click(sender As System.Object, e As System.EventArgs) Handles btn_RestoreDefaults.Click
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            ' Defaults are millimetre values stored in inches to two decimals: 50 / 25.4 = 1.9685
            ' is stored as 1.97, which displays back as 1.97 * 25.4 = 50.04, shown as 50.
            .dblEdgeClTypical = Math.Round(50.0 / 25.4, 2)
            .dblEdgeClTopOfSlab = Math.Round(50.0 / 25.4, 2)
            .dblEdgeClTopOfFloor = Math.Round(60.0 / 25.4, 2)
            .dblEdgeClBottomOfFloor = Math.Round(90.0 / 25.4, 2)

            .dblEndClVertBarTop = Math.Round(50.0 / 25.4, 2)
            .dblEndClVertBarBottom = Math.Round(75.0 / 25.4, 2)
            .dblEndClTransvBar = Math.Round(50.0 / 25.4, 2)
        End With

        ' The assignments above change only the stored values, so the text boxes must be refilled
        ' here to show the defaults.
        frm_15_MetricConcreteCoverDimensions_LoadValues()
    End Sub


    Private Sub frm_15_MetricConcreteCoverDimensions_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        frm_15_MetricConcreteCoverDimensions_LoadValues()
    End Sub


    Private Sub frm_15_MetricConcreteCoverDimensions_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub


    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    '--------------------------------
    ' Subs
    '--------------------------------
    Public Sub frm_15_MetricConcreteCoverDimensions_LoadValues()
        ' Math.Round with no digit count rounds to a whole number, with ties going to the even
        ' neighbour, and the resulting Double is converted to text implicitly. For example, 3.54
        ' inches is 89.916 mm, shown as 90.
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            ntxt_EdgeCLTyp.Text = Math.Round(.dblEdgeClTypical * 25.4)
            ntxt_EdgeCLTopSlab.Text = Math.Round(.dblEdgeClTopOfSlab * 25.4)
            ntxt_EdgeCLTopFloor.Text = Math.Round(.dblEdgeClTopOfFloor * 25.4)
            ntxt_EgdeCLBottFloor.Text = Math.Round(.dblEdgeClBottomOfFloor * 25.4)
            ntxt_EndCLVertTop.Text = Math.Round(.dblEndClVertBarTop * 25.4)
            ntxt_EndCLVertBott.Text = Math.Round(.dblEndClVertBarBottom * 25.4)
            ntxt_EndCLTransv.Text = Math.Round(.dblEndClTransvBar * 25.4)
        End With
    End Sub

    Private Sub ntxt_EdgeCLTyp_LostFocus(sender As System.Object, e As System.EventArgs) Handles ntxt_EdgeCLTyp.LostFocus
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            ' The box text is converted to a number before the division, so it must hold a numeric
            ' value. For example, 60 mm becomes 2.3622 inches, stored as 2.36.
            .dblEdgeClTypical = Math.Round(ntxt_EdgeCLTyp.Text / 25.4, 2)
        End With
    End Sub

    Private Sub ntxt_EdgeCLTopSlab_LostFocus(sender As System.Object, e As System.EventArgs) Handles ntxt_EdgeCLTopSlab.LostFocus
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            .dblEdgeClTopOfSlab = Math.Round(ntxt_EdgeCLTopSlab.Text / 25.4, 2)
        End With
    End Sub

    Private Sub ntxt_EdgeCLTopFloor_LostFocus(sender As System.Object, e As System.EventArgs) Handles ntxt_EdgeCLTopFloor.LostFocus
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            .dblEdgeClTopOfFloor = Math.Round(ntxt_EdgeCLTopFloor.Text / 25.4, 2)
        End With
    End Sub

    Private Sub ntxt_EgdeCLBottFloor_LostFocus(sender As System.Object, e As System.EventArgs) Handles ntxt_EgdeCLBottFloor.LostFocus
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            .dblEdgeClBottomOfFloor = Math.Round(ntxt_EgdeCLBottFloor.Text / 25.4, 2)
        End With
    End Sub

    Private Sub ntxt_EndCLVertTop_LostFocus(sender As System.Object, e As System.EventArgs) Handles ntxt_EndCLVertTop.LostFocus
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            .dblEndClVertBarTop = Math.Round(ntxt_EndCLVertTop.Text / 25.4, 2)
        End With
    End Sub

    Private Sub ntxt_EndCLVertBott_LostFocus(sender As System.Object, e As System.EventArgs) Handles ntxt_EndCLVertBott.LostFocus
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            .dblEndClVertBarBottom = Math.Round(ntxt_EndCLVertBott.Text / 25.4, 2)
        End With
    End Sub

    Private Sub ntxt_EndCLTransv_LostFocus(sender As System.Object, e As System.EventArgs) Handles ntxt_EndCLTransv.LostFocus
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            ' Values are stored to hundredths of an inch, a step of 0.254 mm, so a millimetre
            ' entry may come back slightly different after the round trip.
            .dblEndClTransvBar = Math.Round(ntxt_EndCLTransv.Text / 25.4, 2)
        End With
    End Sub



End Class
