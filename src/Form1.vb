' Draws an analog clock. A timer reads the current time, turns it into hand angles in radians and
' invalidates the form, so Paint turns those shared angles into hand tips around (100,100) on a
' 200-pixel face. The angle fields stay zero until the first tick, so the first paint shows every
' hand at twelve. Mouse handlers move the window and open a context menu for exiting, toggling
' always-on-top or showing an about box.
Imports System.Math

Public Class Form1

    Private SP As New Pen(Color.Black, 2)   '秒針用ペン
    Private MP As New Pen(Color.Black, 5)   '分針用ペン
    Private HP As New Pen(Color.Black, 10)  '時針用ペン

    Private S_X, S_Y, M_X, M_Y, H_X, H_Y As Short    ' 針先端座標
    Private SRad, MRad, HRad As Double                       ' 針角度

    Private NowS As Short = Second(TimeOfDay)    '  現在時刻
    Private NowM As Short = Minute(TimeOfDay)
    Private NowH As Short = Hour(TimeOfDay)
    Private FX, FY As Short              ' フォームのX座標Y座標
    Private OClick As Boolean = False

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        NowS = Second(TimeOfDay)        ' 現在秒を取得
        NowM = Minute(TimeOfDay)
        NowH = Hour(TimeOfDay)
        ' This works out to 6° per second: at 15 s, 60/15 = 4 and 360/4 = 90°, or π/2. At 0 s,
        ' 60/0 is Double infinity, so the angle comes out 0.
        SRad = ((PI / 180) * (360 / (60 / NowS)))
        MRad = ((PI / 180) * (360 / (60 / NowM)))
        ' 13–23 become 1–11; hour 0 stays 0, and 12 stays 12, which is 360°, the same position.
        If NowH > 12 Then NowH -= 12    '時刻が12時間を超えていれば、12時間減算
        ' 30° per hour plus the part of the hour given by the minutes: at 3:30, 90° + 15° = 105°.
        HRad = ((PI / 180) * (30 * NowH)) + ((PI / 180) * (30 * (NowM / 60)))


        Me.Invalidate()         ' Form_Paintを強制的に発生
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HP.StartCap = System.Drawing.Drawing2D.LineCap.RoundAnchor  ' 描画の開始時、円形型のアンカーを使う
        HP.EndCap = System.Drawing.Drawing2D.LineCap.Triangle       ' 描画の終了時、三角形のアンカーを使う

        ' minp
        MP.EndCap = System.Drawing.Drawing2D.LineCap.Triangle       ' 描画の終了時、三角形のアンカーを使う

        'アイコン設定
        Me.Icon = My.Resources.Icon2
    End Sub

    Private Sub Form1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' e is in client coordinates, so adding the form's location gives the screen point
            ' Show needs.
            CMS.Show(Me.Location.X + e.X, Me.Location.Y + e.Y)     ' フォームの位置にカーソル位置を足す
        End If
    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' MouseUp later moves the form by how far the cursor travelled from this point, so the
        ' window moves on release, not during the drag.
        FX = e.X
        FY = e.Y
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Me.Location = New Point(Me.Location.X + e.X - FX, Me.Location.Y + e.Y - FY)     ' フォームの位置にカーソル移動位置ー最初の座標をした
    End Sub

    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Tan times Cos is the sine, so x = r·sin and y = r·cos of an angle measured clockwise
        ' from twelve. The draw calls subtract y because screen y grows downward.
        S_X = Tan(SRad) * (Cos(SRad) * 90)     ' S_X = 半径
        S_Y = Cos(SRad) * 90
        M_X = Tan(MRad) * (Cos(MRad) * 70)
        M_Y = Cos(MRad) * 70
        H_X = Tan(HRad) * (Cos(HRad) * 50)
        H_Y = Cos(HRad) * 50

        Using face As Bitmap = My.Resources.文字盤2                     ' the property makes a new bitmap each time
            e.Graphics.DrawImage(face, 0, 0, 200, 200)                  ' 文字盤描画
        End Using
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias    ' 線をスムーシング
        e.Graphics.DrawLine(SP, 100, 100, 100 + S_X, 100 - S_Y)         ' 秒針線作成
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias    ' 線をスムーシング
        e.Graphics.DrawLine(MP, 100, 100, 100 + M_X, 100 - M_Y)         ' 分針線作成
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias    ' 線をスムーシング
        e.Graphics.DrawLine(HP, 100, 100, 100 + H_X, 100 - H_Y)         ' 時針線作成

    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub 常に手前に表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FS.Click
        ' The check mark and TopMost flip together, so the check always matches the window state.
        If FS.Checked = True Then
            FS.Checked = False
            Me.TopMost = False
        Else
            FS.Checked = True
            Me.TopMost = True
        End If
    End Sub

    Private Sub バージョン情報OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報OToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub
End Class
