namespace WebUpdate {
    using System;
    using System.Drawing;
    using System.Windows.Forms;
    using ComponentFactory.Krypton.Toolkit;

    /// <summary>
    /// Shows the progress of DownloadUpdate_Progress. Label2 and Label3 hold the current and the new
    /// version as format strings. Cancel changes its own text to "Canceling...", which the download
    /// loop reads and stops on.
    /// </summary>
    public class frmWebUpdate : KryptonForm {
        internal Label Label1;
        internal Label Label2;
        internal Label Label3;
        internal ProgressBar ProgressBar1;
        internal KryptonLabel KryptonLabel2;
        internal KryptonButton KryptonButton1;

        public frmWebUpdate() {
            this.Label1 = new Label();
            this.Label2 = new Label();
            this.Label3 = new Label();
            this.ProgressBar1 = new ProgressBar();
            this.KryptonLabel2 = new KryptonLabel();
            this.KryptonButton1 = new KryptonButton();
            this.SuspendLayout();
            this.Label1.Location = new Point(12, 9);
            this.Label1.Size = new Size(360, 20);
            this.Label2.Location = new Point(12, 32);
            this.Label2.Size = new Size(360, 20);
            this.Label2.Text = "Current version: {0}.{1}.{2}.{3}";
            this.Label3.Location = new Point(12, 55);
            this.Label3.Size = new Size(360, 20);
            this.Label3.Text = "New version: {0}.{1}.{2}.{3}";
            this.ProgressBar1.Location = new Point(12, 82);
            this.ProgressBar1.Size = new Size(360, 23);
            this.KryptonLabel2.Location = new Point(12, 112);
            this.KryptonLabel2.Values.Text = "";
            this.KryptonButton1.Location = new Point(282, 136);
            this.KryptonButton1.Size = new Size(90, 28);
            this.KryptonButton1.Values.Text = "Cancel";
            this.KryptonButton1.Click += new EventHandler(this.KryptonButton1_Click);
            this.ClientSize = new Size(384, 176);
            this.Controls.AddRange(new Control[] { this.Label1, this.Label2, this.Label3, this.ProgressBar1, this.KryptonLabel2, this.KryptonButton1 });
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Update";
            this.ResumeLayout(false);
        }

        private void KryptonButton1_Click(object sender, EventArgs e) {
            this.KryptonButton1.Text = "Canceling...";
        }
    }
}
