namespace SkinMaker
{
    partial class Form1
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
                components.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>
        /// One tab a view: the main window's canvas with its controls on it, the playlist, the video
        /// and the equalizer views, and a page with the second images of each control. Every picture
        /// box takes its image by a click; its name shows as its tooltip.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.tips = new System.Windows.Forms.ToolTip(this.components);
            this.cd = new System.Windows.Forms.ColorDialog();
            this.cd2 = new System.Windows.Forms.ColorDialog();
            this.tabs = new System.Windows.Forms.TabControl();
            this.pageMain = new System.Windows.Forms.TabPage("Main window");
            this.pagePlaylist = new System.Windows.Forms.TabPage("Playlist");
            this.pageVideo = new System.Windows.Forms.TabPage("Video");
            this.pageEq = new System.Windows.Forms.TabPage("Equalizer");
            this.pageImages = new System.Windows.Forms.TabPage("Hover and pressed images");
            this.secondImages = new System.Windows.Forms.FlowLayoutPanel();
            this.bottom = new System.Windows.Forms.Panel();
            this.lblfilename = new System.Windows.Forms.Label();
            this.txtfilename = new System.Windows.Forms.TextBox();
            this.lblauthor = new System.Windows.Forms.Label();
            this.txtauthor = new System.Windows.Forms.TextBox();
            this.playcb2 = new System.Windows.Forms.CheckBox();
            this.verticleseek = new System.Windows.Forms.CheckBox();
            this.vervolcheck = new System.Windows.Forms.CheckBox();
            this.btnbuild = new System.Windows.Forms.Button();
            this.progressbar = new System.Windows.Forms.ProgressBar();
            this.lblsongname = new System.Windows.Forms.Label();
            this.lbltime = new System.Windows.Forms.Label();

            this.mainimage = Box("mainimage", this.pageMain, 8, 8, 560, 300);
            this.playimage = Box("playimage", this.mainimage, 10, 10, 32, 32);
            this.pauseimage = Box("pauseimage", this.mainimage, 50, 10, 32, 32);
            this.stopimage = Box("stopimage", this.mainimage, 90, 10, 32, 32);
            this.previmage = Box("previmage", this.mainimage, 130, 10, 32, 32);
            this.nextimage = Box("nextimage", this.mainimage, 170, 10, 32, 32);
            this.openfileimage = Box("openfileimage", this.mainimage, 210, 10, 32, 32);
            this.playlistimage = Box("playlistimage", this.mainimage, 250, 10, 32, 32);
            this.videoimage = Box("videoimage", this.mainimage, 290, 10, 32, 32);
            this.eqimage = Box("eqimage", this.mainimage, 330, 10, 32, 32);
            this.minimage = Box("minimage", this.mainimage, 440, 10, 32, 32);
            this.maximage = Box("maximage", this.mainimage, 480, 10, 32, 32);
            this.closeimage = Box("closeimage", this.mainimage, 520, 10, 32, 32);
            this.volimage = Box("volimage", this.mainimage, 10, 60, 120, 20);
            this.seekimage1 = Box("seekimage1", this.mainimage, 150, 60, 300, 20);
            this.visimage = Box("visimage", this.mainimage, 10, 140, 200, 120);

            this.playlist = Box("playlist", this.pagePlaylist, 8, 8, 400, 300);
            this.actualplaylist = Box("actualplaylist", this.playlist, 20, 40, 360, 240);
            this.video = Box("video", this.pageVideo, 8, 8, 400, 300);
            this.actualvideo = Box("actualvideo", this.video, 20, 20, 360, 260);
            this.eqmain = Box("eqmain", this.pageEq, 8, 8, 500, 220);
            this.eqon = Box("eqon", this.eqmain, 10, 10, 40, 20);
            this.eq1 = Box("eq1", this.eqmain, 60, 40, 20, 150);
            this.eq2 = Box("eq2", this.eqmain, 100, 40, 20, 150);
            this.eq3 = Box("eq3", this.eqmain, 140, 40, 20, 150);
            this.eq4 = Box("eq4", this.eqmain, 180, 40, 20, 150);
            this.eq5 = Box("eq5", this.eqmain, 220, 40, 20, 150);
            this.eq6 = Box("eq6", this.eqmain, 260, 40, 20, 150);
            this.eq7 = Box("eq7", this.eqmain, 300, 40, 20, 150);
            this.eq8 = Box("eq8", this.eqmain, 340, 40, 20, 150);
            this.eq9 = Box("eq9", this.eqmain, 380, 40, 20, 150);
            this.eq10 = Box("eq10", this.eqmain, 420, 40, 20, 150);
            this.eqoff = Box("eqoff", this.pageEq, 520, 8, 40, 20);
            this.thumb1 = Box("thumb1", this.pageEq, 520, 40, 20, 20);
            this.thumb2 = Box("thumb2", this.pageEq, 520, 70, 20, 20);

            this.playmoverimage = Box("playmoverimage", this.secondImages, 0, 0, 48, 48);
            this.plaympressedimage = Box("plaympressedimage", this.secondImages, 0, 0, 48, 48);
            this.playpauseimage = Box("playpauseimage", this.secondImages, 0, 0, 48, 48);
            this.playpausemoverimage = Box("playpausemoverimage", this.secondImages, 0, 0, 48, 48);
            this.playpausempressedimage = Box("playpausempressedimage", this.secondImages, 0, 0, 48, 48);
            this.pausemoverimage = Box("pausemoverimage", this.secondImages, 0, 0, 48, 48);
            this.pausempressedimage = Box("pausempressedimage", this.secondImages, 0, 0, 48, 48);
            this.stopmoverimage = Box("stopmoverimage", this.secondImages, 0, 0, 48, 48);
            this.stopmpressedimage = Box("stopmpressedimage", this.secondImages, 0, 0, 48, 48);
            this.nextmoverimage = Box("nextmoverimage", this.secondImages, 0, 0, 48, 48);
            this.nextmpressedimage = Box("nextmpressedimage", this.secondImages, 0, 0, 48, 48);
            this.prevmoverimage = Box("prevmoverimage", this.secondImages, 0, 0, 48, 48);
            this.prevmpressedimage = Box("prevmpressedimage", this.secondImages, 0, 0, 48, 48);
            this.minmoverimage = Box("minmoverimage", this.secondImages, 0, 0, 48, 48);
            this.minmpressedimage = Box("minmpressedimage", this.secondImages, 0, 0, 48, 48);
            this.maxmoverimage = Box("maxmoverimage", this.secondImages, 0, 0, 48, 48);
            this.maxmpressedimage = Box("maxmpressedimage", this.secondImages, 0, 0, 48, 48);
            this.closemoverimage = Box("closemoverimage", this.secondImages, 0, 0, 48, 48);
            this.closempressedimage = Box("closempressedimage", this.secondImages, 0, 0, 48, 48);
            this.openfilemoverimage = Box("openfilemoverimage", this.secondImages, 0, 0, 48, 48);
            this.openfilempressedimage = Box("openfilempressedimage", this.secondImages, 0, 0, 48, 48);
            this.playlistmoverimage = Box("playlistmoverimage", this.secondImages, 0, 0, 48, 48);
            this.playlistmpressedimage = Box("playlistmpressedimage", this.secondImages, 0, 0, 48, 48);
            this.videomoverimage = Box("videomoverimage", this.secondImages, 0, 0, 48, 48);
            this.videompressedimage = Box("videompressedimage", this.secondImages, 0, 0, 48, 48);
            this.btneqmoverimage = Box("btneqmoverimage", this.secondImages, 0, 0, 48, 48);
            this.btneqmpressedimage = Box("btneqmpressedimage", this.secondImages, 0, 0, 48, 48);
            this.volthumb1 = Box("volthumb1", this.secondImages, 0, 0, 48, 48);
            this.volthumb2 = Box("volthumb2", this.secondImages, 0, 0, 48, 48);
            this.seekimage2 = Box("seekimage2", this.secondImages, 0, 0, 48, 48);

            // lblsongname, lbltime: the two texts on the canvas; a click picks their colour.
            this.lblsongname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lblsongname.Location = new System.Drawing.Point(10, 100);
            this.lblsongname.Name = "lblsongname";
            this.lblsongname.Size = new System.Drawing.Size(300, 20);
            this.lblsongname.Text = "Song name";
            this.lblsongname.Click += new System.EventHandler(this.lblsongname_Click);
            this.mainimage.Controls.Add(this.lblsongname);
            this.lbltime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lbltime.Location = new System.Drawing.Point(320, 100);
            this.lbltime.Name = "lbltime";
            this.lbltime.Size = new System.Drawing.Size(100, 20);
            this.lbltime.Text = "00:00";
            this.lbltime.Click += new System.EventHandler(this.lbltime_Click);
            this.mainimage.Controls.Add(this.lbltime);

            this.secondImages.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pageImages.Controls.Add(this.secondImages);
            this.tabs.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabs.Controls.Add(this.pageMain);
            this.tabs.Controls.Add(this.pagePlaylist);
            this.tabs.Controls.Add(this.pageVideo);
            this.tabs.Controls.Add(this.pageEq);
            this.tabs.Controls.Add(this.pageImages);

            // bottom: the skin's name and author, the options and the build.
            this.lblfilename.Location = new System.Drawing.Point(8, 12);
            this.lblfilename.Size = new System.Drawing.Size(70, 20);
            this.lblfilename.Text = "Skin name";
            this.txtfilename.Location = new System.Drawing.Point(80, 8);
            this.txtfilename.Size = new System.Drawing.Size(150, 20);
            this.lblauthor.Location = new System.Drawing.Point(240, 12);
            this.lblauthor.Size = new System.Drawing.Size(50, 20);
            this.lblauthor.Text = "Author";
            this.txtauthor.Location = new System.Drawing.Point(290, 8);
            this.txtauthor.Size = new System.Drawing.Size(150, 20);
            this.playcb2.Location = new System.Drawing.Point(8, 40);
            this.playcb2.Size = new System.Drawing.Size(190, 24);
            this.playcb2.Text = "Play and pause in one place";
            this.verticleseek.Location = new System.Drawing.Point(200, 40);
            this.verticleseek.Size = new System.Drawing.Size(130, 24);
            this.verticleseek.Text = "Vertical seek bar";
            this.vervolcheck.Location = new System.Drawing.Point(330, 40);
            this.vervolcheck.Size = new System.Drawing.Size(120, 24);
            this.vervolcheck.Text = "Vertical volume";
            this.vervolcheck.CheckedChanged += new System.EventHandler(this.vervolcheck_CheckedChanged);
            this.btnbuild.Location = new System.Drawing.Point(460, 8);
            this.btnbuild.Size = new System.Drawing.Size(100, 24);
            this.btnbuild.Text = "Build";
            this.btnbuild.Click += new System.EventHandler(this.btnbuild_Click);
            this.progressbar.Location = new System.Drawing.Point(460, 40);
            this.progressbar.Size = new System.Drawing.Size(200, 20);
            this.bottom.Controls.AddRange(new System.Windows.Forms.Control[] {
                this.lblfilename, this.txtfilename, this.lblauthor, this.txtauthor,
                this.playcb2, this.verticleseek, this.vervolcheck, this.btnbuild, this.progressbar });
            this.bottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.bottom.Height = 72;

            this.ClientSize = new System.Drawing.Size(800, 460);
            this.Controls.Add(this.tabs);
            this.Controls.Add(this.bottom);
            this.Name = "Form1";
            this.Text = "WMP Skin Maker";
        }

        private System.Windows.Forms.PictureBox Box(string name, System.Windows.Forms.Control parent, int x, int y, int width, int height)
        {
            System.Windows.Forms.PictureBox box = new System.Windows.Forms.PictureBox();
            box.Name = name;
            box.Location = new System.Drawing.Point(x, y);
            box.Size = new System.Drawing.Size(width, height);
            box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            // A view's canvas shows its image at its own size, so that places on it are the image's pixels.
            box.SizeMode = parent is System.Windows.Forms.TabPage ? System.Windows.Forms.PictureBoxSizeMode.Normal : System.Windows.Forms.PictureBoxSizeMode.Zoom;
            box.Click += new System.EventHandler(this.PickImage);
            this.tips.SetToolTip(box, name);
            parent.Controls.Add(box);
            return box;
        }

        private System.Windows.Forms.ToolTip tips;
        private System.Windows.Forms.TabControl tabs;
        private System.Windows.Forms.TabPage pageMain, pagePlaylist, pageVideo, pageEq, pageImages;
        private System.Windows.Forms.FlowLayoutPanel secondImages;
        private System.Windows.Forms.Panel bottom;
        private System.Windows.Forms.Label lblfilename, lblauthor;
        private System.Windows.Forms.TextBox txtfilename, txtauthor;
        private System.Windows.Forms.CheckBox vervolcheck;
        private System.Windows.Forms.Button btnbuild;
        internal System.Windows.Forms.ColorDialog cd, cd2;
        internal System.Windows.Forms.ProgressBar progressbar;
        internal System.Windows.Forms.CheckBox playcb2, verticleseek;
        internal System.Windows.Forms.Label lblsongname, lbltime;
        internal System.Windows.Forms.PictureBox mainimage, playimage, pauseimage, stopimage, nextimage, previmage,
            minimage, maximage, closeimage, openfileimage, playlistimage, videoimage, eqimage, volimage,
            seekimage1, visimage;
        internal System.Windows.Forms.PictureBox playmoverimage, plaympressedimage, playpauseimage, playpausemoverimage,
            playpausempressedimage, pausemoverimage, pausempressedimage, stopmoverimage, stopmpressedimage,
            nextmoverimage, nextmpressedimage, prevmoverimage, prevmpressedimage, minmoverimage, minmpressedimage,
            maxmoverimage, maxmpressedimage, closemoverimage, closempressedimage, openfilemoverimage,
            openfilempressedimage, playlistmoverimage, playlistmpressedimage, videomoverimage, videompressedimage,
            btneqmoverimage, btneqmpressedimage, volthumb1, volthumb2, seekimage2;
        internal System.Windows.Forms.PictureBox playlist, actualplaylist, video, actualvideo, eqmain, eqon, eqoff,
            thumb1, thumb2, eq1, eq2, eq3, eq4, eq5, eq6, eq7, eq8, eq9, eq10;
    }
}
