namespace RaldeFen {
    partial class frmHelp {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent() {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmHelp));
            this.ilIcons = new System.Windows.Forms.ImageList(this.components);
            this.webBrowser1 = new System.Windows.Forms.WebBrowser();
            this.splitter1 = new System.Windows.Forms.Splitter();
            this.tvHelpItems = new System.Windows.Forms.TreeView();
            this.lblTitle = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // ilIcons
            // 
            this.ilIcons.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("ilIcons.ImageStream")));
            this.ilIcons.TransparentColor = System.Drawing.Color.Transparent;
            this.ilIcons.Images.SetKeyName(0, "helpmark.png");
            this.ilIcons.Images.SetKeyName(1, "bookclosed.png");
            this.ilIcons.Images.SetKeyName(2, "bookopen.png");
            // 
            // webBrowser1
            // 
            this.webBrowser1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.webBrowser1.Location = new System.Drawing.Point(205, 40);
            this.webBrowser1.MinimumSize = new System.Drawing.Size(20, 20);
            this.webBrowser1.Name = "webBrowser1";
            this.webBrowser1.Size = new System.Drawing.Size(811, 482);
            this.webBrowser1.TabIndex = 0;
            // 
            // splitter1
            // 
            this.splitter1.Location = new System.Drawing.Point(199, 40);
            this.splitter1.Name = "splitter1";
            this.splitter1.Size = new System.Drawing.Size(6, 482);
            this.splitter1.TabIndex = 1;
            this.splitter1.TabStop = false;
            // 
            // tvHelpItems
            // 
            this.tvHelpItems.Dock = System.Windows.Forms.DockStyle.Left;
            this.tvHelpItems.ImageIndex = 0;
            this.tvHelpItems.ImageList = this.ilIcons;
            this.tvHelpItems.Location = new System.Drawing.Point(0, 40);
            this.tvHelpItems.Name = "tvHelpItems";
            this.tvHelpItems.SelectedImageIndex = 0;
            this.tvHelpItems.Size = new System.Drawing.Size(199, 482);
            this.tvHelpItems.TabIndex = 2;
            this.tvHelpItems.AfterExpand += new System.Windows.Forms.TreeViewEventHandler(this.treeViewAfterExpand);
            this.tvHelpItems.NodeMouseClick += new System.Windows.Forms.TreeNodeMouseClickEventHandler(this.tvHelpItems_NodeMouseClick);
            // 
            // lblTitle
            // 
            this.lblTitle.Dock = System.Windows.Forms.DockStyle.Top;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(0, 0);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Padding = new System.Windows.Forms.Padding(5, 0, 0, 0);
            this.lblTitle.Size = new System.Drawing.Size(1016, 40);
            this.lblTitle.TabIndex = 3;
            this.lblTitle.Text = "Hjälpavsnitt";
            this.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // frmHelp
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1016, 522);
            this.Controls.Add(this.webBrowser1);
            this.Controls.Add(this.splitter1);
            this.Controls.Add(this.tvHelpItems);
            this.Controls.Add(this.lblTitle);
            this.Name = "frmHelp";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Hjälp";
            this.Load += new System.EventHandler(this.frmHelp_Load);
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.ImageList ilIcons;
        private System.Windows.Forms.WebBrowser webBrowser1;
        private System.Windows.Forms.Splitter splitter1;
        private System.Windows.Forms.TreeView tvHelpItems;
        private System.Windows.Forms.Label lblTitle;
    }
}
