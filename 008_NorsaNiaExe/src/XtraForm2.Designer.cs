namespace NorsaNiaExe
{
    partial class XtraForm2
    {
        private void InitializeComponent()
        {
            XtraTabControl1 = new DevExpress.XtraTab.XtraTabControl();
            XtraTabPage1 = new DevExpress.XtraTab.XtraTabPage();
            XtraTabPage2 = new DevExpress.XtraTab.XtraTabPage();
            XtraTabControl1.SuspendLayout();
            SuspendLayout();
            // 
            // XtraTabControl1
            // 
            XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            XtraTabControl1.Location = new System.Drawing.Point(0, 0);
            XtraTabControl1.Name = "XtraTabControl1";
            XtraTabControl1.Size = new System.Drawing.Size(900, 600);
            XtraTabControl1.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] { XtraTabPage1, XtraTabPage2 });
            // 
            // XtraTabPage1
            // 
            XtraTabPage1.Name = "XtraTabPage1";
            XtraTabPage1.Size = new System.Drawing.Size(894, 572);
            XtraTabPage1.Text = "Familias";
            // 
            // XtraTabPage2
            // 
            XtraTabPage2.Name = "XtraTabPage2";
            XtraTabPage2.Size = new System.Drawing.Size(894, 572);
            XtraTabPage2.Text = "Tipos de terceros";
            // 
            // XtraForm2
            // 
            ClientSize = new System.Drawing.Size(900, 600);
            Controls.Add(XtraTabControl1);
            Name = "XtraForm2";
            Text = "Maestros en TabPage";
            XtraTabControl1.ResumeLayout(false);
            ResumeLayout(false);
        }

        internal DevExpress.XtraTab.XtraTabControl XtraTabControl1;
        internal DevExpress.XtraTab.XtraTabPage XtraTabPage1;
        internal DevExpress.XtraTab.XtraTabPage XtraTabPage2;
    }
}
