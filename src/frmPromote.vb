''' <summary>
''' Lets the player choose a skill for the survivor in Game.SurvivorToPromote, which must be set
''' before the form loads. Load names that survivor and enables only the skills they don't hold yet.
''' A click on any of the six skill buttons turns on that one flag and leaves the other flags
''' unchanged, then closes the form.
''' </summary>
Public Class frmPromote
    ' Names the survivor and leaves only the skills they don't have yet.
    Private Sub frmPromote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under Mono this restores the client size the designer set, so the bottom row of skill
        ' buttons is not cut off.
        KeepClientSize(Me)
        With Game.SurvivorToPromote
            lbl_Survivor.Text = .Name & " has gained experience. Choose a skill:"
            btn_Lucky.Enabled = Not .Promo_Lucky
            btn_SharpEye.Enabled = Not .Promo_SharpEye
            btn_Home.Enabled = Not .Promo_Home
            btn_Grizzled.Enabled = Not .Promo_Grizzled
            btn_Conserve.Enabled = Not .Promo_Conserve
            btn_SteadyHand.Enabled = Not .Promo_SteadyHand
        End With
    End Sub

    Private Sub btn_Skill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Lucky.Click, btn_SharpEye.Click, btn_Home.Click, btn_Grizzled.Click, btn_Conserve.Click, btn_SteadyHand.Click
        With Game.SurvivorToPromote
            ' Each flag is Or-ed with its old value, so skills already held stay on and only the
            ' clicked button's flag can change.
            .Promo_Lucky = .Promo_Lucky Or sender Is btn_Lucky
            .Promo_SharpEye = .Promo_SharpEye Or sender Is btn_SharpEye
            .Promo_Home = .Promo_Home Or sender Is btn_Home
            .Promo_Grizzled = .Promo_Grizzled Or sender Is btn_Grizzled
            .Promo_Conserve = .Promo_Conserve Or sender Is btn_Conserve
            .Promo_SteadyHand = .Promo_SteadyHand Or sender Is btn_SteadyHand
        End With
        Close()
        Dispose()
    End Sub
End Class
