' Menu handlers for an MDI parent form open numbered child windows, arrange or close the children,
' exit, and fill the company combo box from a data reader.
Namespace ZENLATO
Partial Public Class ZENLATO
    Inherits System.Windows.Forms.Form

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewWindowToolStripMenuItem.Click
        ' 建立子系統/視窗內顯示為不同視窗的新 MDI 子表單。
        Dim ChildForm As New System.Windows.Forms.Form
        ' 將此表單設定為目前視窗的母系。
        ChildForm.MdiParent = Me

        ' The counter is only incremented here, so title numbers keep rising even after earlier
        ' children close.
        m_ChildFormNumber += 1
        ChildForm.Text = "視窗 " & m_ChildFormNumber

        ChildForm.Show()
    End Sub
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' 關閉所有子系統/表單視窗的作法。
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub ComboBox1下拉表單資料載入()
        ' The loop below reads dr straight after this call, so it depends on dr being open and
        ' readable once the call returns.
        SQL_登入與主程式.SQL_公司選擇清單()
        公司名稱_cb.Items.Clear()
        While dr.Read()
            公司名稱_cb.Items.Add(dr("公司名"))
        End While
        conn.Close()
    End Sub

End Class
End Namespace
