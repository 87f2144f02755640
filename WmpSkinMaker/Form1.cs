/*
 * Builds a Windows Media Player skin from images the user places on a design canvas: the code
 * writes a .wms XML theme file plus the bitmaps and support files it names into a folder the user
 * picks. PickImage and SetImage put an image into a PictureBox, and when it is a control's main
 * image they set that control's flag field to 1. The two label click handlers set the text colours
 * and their flags, and the checkbox handler sets the volume slider's direction. btnbuild_Click
 * collects the title, the author and the target folder, then calls build(). build() empties that
 * folder, records each control's position, copies actions.js and sliderthumb.bmp next to the
 * theme, and writes the XML. It writes the main view with one element per flagged control, then
 * the optional playlist, video and equalizer views, and it saves main.bmp last.
 */
using System;
using System.Drawing;
using System.IO;
using System.Security;
using System.Windows.Forms;
using ICSharpCode.SharpZipLib.Zip;
using System.Threading;

namespace SkinMaker
{
    public partial class Form1 : Form
    {
        // Canvas positions of the controls, taken by build().
        int playxin, playyin, pausexin, pauseyin, stopxin, stopyin, nextxin, nextyin, prevxin, prevyin,
            minxin, minyin, maxxin, maxyin, closexin, closeyin, volxin, volyin, seekimagexin, seekimageyin,
            openfilexin, openfileyin, songnamexin, songnameyin, visxin, visyin, timexin, timeyin,
            playlistxin, playlistyin, videoxin, videoyin, eqxin, eqyin;
        // 1 when the control has its image (the texts: their colour) and is written to the skin.
        int playc, pausec, stopc, nextc, prevc, minc, maxc, closec, openfilec, playlistc, videoc, eqc,
            songnamec, timec, volumec, seekc, visc, vervol;
        /// <summary>
        /// btnbuild_Click sets all three before calling build(), which reads them. filename names
        /// the .wms file and is also the theme's title, and author goes into the Theme element.
        /// </summary>
        internal string skinfolder, filename, author;
        // Playlist background, text, playing item and playing item's background.
        Color c1 = Color.Black, c2 = Color.White, c3 = Color.Yellow, c4 = Color.DimGray;

        /// <summary>
        /// InitializeComponent creates the designer controls. Until the user picks images or
        /// colours, every flag stays 0, so a build at that point writes a theme with no buttons,
        /// texts or sliders.
        /// </summary>
        public Form1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// One handler serves many picture boxes, since it uses whichever box raised the event.
        /// sender must be a PictureBox, or the cast throws. If the dialog is cancelled, the box and
        /// its flag are left as they were.
        /// </summary>
        void PickImage(object sender, EventArgs e)
        {
            // The using block disposes the dialog once the choice is read. The loaded Image is
            // kept by the box and is not disposed here.
            using (OpenFileDialog dlg = new OpenFileDialog())
            {
                // The filter is a single entry: "Images" is the name the dialog shows, and the
                // semicolon list holds the extensions it accepts.
                dlg.Filter = "Images|*.bmp;*.png;*.jpg;*.gif";
                // Image.FromFile keeps the chosen file open for as long as the Image is in use, so
                // that file can't be deleted or replaced meanwhile.
                if (dlg.ShowDialog() == DialogResult.OK)
                    SetImage((PictureBox)sender, Image.FromFile(dlg.FileName));
            }
        }

        /// <summary>
        /// Puts the image in the box. A control's main image marks the control to be written.
        /// </summary>
        internal void SetImage(PictureBox box, Image image)
        {
            // Every box gets its image, but only the names in the switch change state. Hover,
            // pressed, thumb and equalizer band boxes just hold their image until build() saves
            // it.
            box.Image = image;
            // Matching is on the designer Name, so renaming a box in the designer makes it stop
            // setting its flag.
            switch (box.Name)
            {
                // Each flag set here also decides, in build(), both the XML element and the
                // bitmaps written for that control.
                case "playimage": playc = 1; break;
                case "pauseimage": pausec = 1; break;
                case "stopimage": stopc = 1; break;
                case "nextimage": nextc = 1; break;
                case "previmage": prevc = 1; break;
                case "minimage": minc = 1; break;
                case "maximage": maxc = 1; break;
                case "closeimage": closec = 1; break;
                case "openfileimage": openfilec = 1; break;
                case "playlistimage": playlistc = 1; break;
                case "videoimage": videoc = 1; break;
                case "eqimage": eqc = 1; break;
                // volimage sets the volume slider's flag. build() then also saves volthumb1 and
                // volthumb2, so those boxes need images too, or the save throws.
                case "volimage": volumec = 1; break;
                // Only seekimage1 sets the seek flag. build() also saves seekimage2, so that box
                // must have an image as well.
                case "seekimage1": seekc = 1; break;
                // The visualizer flag leads build() to write a subview sized to visimage's own
                // Width and Height.
                case "visimage": visc = 1; break;
                // The playlist, video and equalizer views take their background image's size.
                case "playlist": case "video": case "eqmain": box.Size = image.Size; break;
            }
        }

        /// <summary>
        /// If the dialog is cancelled, nothing changes. On OK, the label shows the colour and
        /// songnamec makes build() write the song name text. build() reads cd.Color again, not the
        /// label's ForeColor, and the two agree after OK.
        /// </summary>
        void lblsongname_Click(object sender, EventArgs e)
        {
            if (cd.ShowDialog() != DialogResult.OK) return;
            lblsongname.ForeColor = cd.Color;
            songnamec = 1;
        }

        /// <summary>
        /// This is the time display's version of the song name handler, using cd2 and lbltime and
        /// setting timec.
        /// </summary>
        void lbltime_Click(object sender, EventArgs e)
        {
            if (cd2.ShowDialog() != DialogResult.OK) return;
            lbltime.ForeColor = cd2.Color;
            timec = 1;
        }

        /// <summary>
        /// Unlike the image flags, vervol can go back to 0 when the box is unchecked. build() only
        /// reads it when the volume flag is set.
        /// </summary>
        void vervolcheck_CheckedChanged(object sender, EventArgs e)
        {
            vervol = vervolcheck.Checked ? 1 : 0;
        }

        /// <summary>
        /// The text boxes are read before the folder dialog opens. Cancelling the dialog returns
        /// without a build, but filename and author already hold the new text.
        /// </summary>
        void btnbuild_Click(object sender, EventArgs e)
        {
            filename = txtfilename.Text;
            author = txtauthor.Text;
            using (FolderBrowserDialog dlg = new FolderBrowserDialog())
            {
                if (dlg.ShowDialog() != DialogResult.OK) return;
                skinfolder = dlg.SelectedPath;
            }
            // build() runs on the UI thread, so the form doesn't respond until it returns,
            // including during its six-second sleep.
            build();
        }

        /// <summary>
        /// Empties the skin folder, making it when missing.
        /// </summary>
        void CleanFolder()
        {
            // CreateDirectory does nothing if the folder already exists. GetFiles lists only
            // top-level files, so subfolders and their contents survive, but every file directly
            // in the chosen folder is deleted, whatever it is.
            Directory.CreateDirectory(skinfolder);
            foreach (string file in Directory.GetFiles(skinfolder))
                File.Delete(file);
        }

        /// <summary>
        /// Writes the theme in one pass. Each flag decides whether an element is written and its
        /// bitmaps saved, and the bitmap file names written in the XML must match the names passed
        /// to Save. The main view is written first with its controls in a fixed order, then closed,
        /// and the playlist, video and equalizer views follow as its siblings inside Theme. Any
        /// exception stops the rest of the steps and shows a single message.
        /// </summary>
        public void build()
        {
            // Both are declared outside the try so that finally can close them. They stay null if
            // the failure comes before they are created.
            FileStream fs = null;
            StreamWriter sw = null;
            try
            {
                // The box is modal, so nothing is built until the user dismisses it.
                MessageBox.Show("Building your skin don't click anywhere", "Wait");
                // The folder is emptied before anything is written, so no files from an earlier
                // build remain, whether the new build succeeds or not.
                CleanFolder();
                // The bar moves through 15, 20, 40, 50 and 60. After a failure it stays at the
                // last value reached.
                progressbar.Value = 15;
                // Every X is stored one pixel left of the box's Location and Y is kept as is. For
                // example, a box at (101, 40) is written as left="100" top="40". Locations are
                // relative to each box's parent control.
                playxin = playimage.Location.X - 1;
                playyin = playimage.Location.Y;
                pausexin = pauseimage.Location.X - 1;
                pauseyin = pauseimage.Location.Y;
                stopxin = stopimage.Location.X - 1;
                stopyin = stopimage.Location.Y;
                nextxin = nextimage.Location.X - 1;
                nextyin = nextimage.Location.Y;
                prevxin = previmage.Location.X - 1;
                prevyin = previmage.Location.Y;
                minxin = minimage.Location.X - 1;
                minyin = minimage.Location.Y;
                maxxin = maximage.Location.X - 1;
                maxyin = maximage.Location.Y;
                closexin = closeimage.Location.X - 1;
                closeyin = closeimage.Location.Y;
                volxin = volimage.Location.X - 1;
                volyin = volimage.Location.Y;
                seekimagexin = seekimage1.Location.X - 1;
                seekimageyin = seekimage1.Location.Y;
                openfilexin = openfileimage.Location.X - 1;
                openfileyin = openfileimage.Location.Y;
                songnamexin = lblsongname.Location.X - 1;
                songnameyin = lblsongname.Location.Y;
                // The visualizer is the one position taken without the one-pixel X shift.
                visxin = visimage.Location.X;
                visyin = visimage.Location.Y;
                timexin = lbltime.Location.X - 1;
                timeyin = lbltime.Location.Y;
                playlistxin = playlistimage.Location.X - 1;
                playlistyin = playlistimage.Location.Y;
                videoxin = videoimage.Location.X - 1;
                videoyin = videoimage.Location.Y;
                eqxin = eqimage.Location.X - 1;
                eqyin = eqimage.Location.Y;
                // All positions are captured here, before any file is written, so the XML uses
                // where the boxes sat when the build began.
                progressbar.Value = 20;
                // Both support files are copied from the program's own folder, overwriting any
                // existing copies. If either file is absent, the exception skips the rest of the
                // build.
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "actions.js"), skinfolder + "\\actions.js", true);
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sliderthumb.bmp"), skinfolder + "\\sliderthumb.bmp", true);
                // FileMode.Create replaces any file of the same name. With filename "Blue", the
                // theme is written as Blue.wms inside the chosen folder.
                fs = new FileStream(skinfolder + "\\" + filename + ".wms", FileMode.Create, FileAccess.Write);
                // StreamWriter over a stream writes UTF-8 without a byte order mark, and it
                // buffers the text until it is closed.
                sw = new StreamWriter(fs);
                // filename and author are escaped, so a double quote or an ampersand stays inside
                // the XML attribute.
                sw.WriteLine("<Theme id=\"Summary\" title=\"" + SecurityElement.Escape(filename) + "\" author=\"" + SecurityElement.Escape(author) + "\" Copyright=\"This skin is created using WMP Skin Maker\">");
                // The main view names main.bmp, which is saved only at the end, after the theme
                // file is closed. Its script file is the copied actions.js, and onLoad calls that
                // script's onLoad.
                sw.WriteLine("<View id=\"mainWindow\" backgroundImage=\"main.bmp\" titleBar=\"False\" transparencyColor=\"#FF00FF\" clippingColor=\"#FF00FF\" scriptFile=\"actions.js\" onLoad=\"onLoad();\">");
                // This player element routes play state, open state, status and playlist changes
                // to script functions that the main view calls by name.
                sw.WriteLine("<player PlayState_onchange=\"checkPlayerState()\" OpenState_onchange=\"checkPlayerState()\" status_onChange=\"updateMetadata('status');\" currentPlaylist_onChange=\"updateMetadata('playlist')\" />");
                // The main play image sets playc. Its hover and pressed boxes must also hold
                // images, because all three are saved below.
                if (playc == 1)
                {
                    // When playcb2 is checked, a pause button is placed at the play button's exact
                    // position. Its visibility is bound to whether pause is enabled, so it shows
                    // over play during playback. The pause images come from the playpause boxes.
                    // If pausec is also 1, the pause block below writes a second Button1 and saves
                    // over these three pause files with pauseimage's set.
                    if (playcb2.Checked)
                    {
                        sw.WriteLine("<Button id=\"Button0\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + playxin + "\" top=\"" + playyin + "\" upToolTip=\"Play\" cursor=\"hand\" image=\"play.bmp\" hoverImage=\"playmoverimage.bmp\" downImage=\"plaympressedimage.bmp\" onClick=\"jscript:player.controls.play();\"/>");
                        sw.WriteLine("<Button id=\"Button1\" visible=\"wmpenabled:player.controls.pause\" transparencyColor=\"#FF00FF\" left=\"" + playxin + "\" top=\"" + playyin + "\" upToolTip=\"Pause\" cursor=\"hand\" image=\"pause.bmp\" hoverImage=\"pausemoverimage.bmp\" downImage=\"pausempressedimage.bmp\" onClick=\"jscript:player.controls.pause();\" enabled=\"wmpenabled:player.controls.pause\"/>");
                        playpauseimage.Image.Save(Path.Combine(skinfolder, "pause.bmp"));
                        playpausemoverimage.Image.Save(Path.Combine(skinfolder, "pausemoverimage.bmp"));
                        playpausempressedimage.Image.Save(Path.Combine(skinfolder, "pausempressedimage.bmp"));
                    }
                    else
                    {
                        // Without the combined option, only the play button is written here. Its
                        // XML is the same as the first line of the other branch.
                        sw.WriteLine("<Button id=\"Button0\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + playxin + "\" top=\"" + playyin + "\" upToolTip=\"Play\" cursor=\"hand\" image=\"play.bmp\" hoverImage=\"playmoverimage.bmp\" downImage=\"plaympressedimage.bmp\" onClick=\"jscript:player.controls.play();\"/>");
                    }
                    // These saves run in both branches, and their file names match the image,
                    // hoverImage and downImage attributes above.
                    playimage.Image.Save(Path.Combine(skinfolder, "play.bmp"));
                    playmoverimage.Image.Save(Path.Combine(skinfolder, "playmoverimage.bmp"));
                    plaympressedimage.Image.Save(Path.Combine(skinfolder, "plaympressedimage.bmp"));
                }
                // The separate pause button sits at its own position and is enabled only while the
                // player reports pause as available.
                if (pausec == 1)
                {
                    sw.WriteLine("<Button id=\"Button1\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + pausexin + "\" top=\"" + pauseyin + "\" upToolTip=\"Pause\" cursor=\"hand\" image=\"pause.bmp\" hoverImage=\"pausemoverimage.bmp\" downImage=\"pausempressedimage.bmp\" onClick=\"jscript:player.controls.pause();\" enabled=\"wmpenabled:player.controls.pause\"/>");
                    pauseimage.Image.Save(Path.Combine(skinfolder, "pause.bmp"));
                    pausemoverimage.Image.Save(Path.Combine(skinfolder, "pausemoverimage.bmp"));
                    pausempressedimage.Image.Save(Path.Combine(skinfolder, "pausempressedimage.bmp"));
                }
                // Button ids are fixed per control, not counted, so leaving out a control leaves a
                // gap in the numbering without moving any other id.
                if (stopc == 1)
                {
                    sw.WriteLine("<Button id=\"Button2\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + stopxin + "\" top=\"" + stopyin + "\" upToolTip=\"Stop\" cursor=\"hand\" image=\"stop.bmp\" hoverImage=\"stopmoverimage.bmp\" downImage=\"stopmpressedimage.bmp\" onClick=\"jscript:player.controls.stop();\"/>");
                    stopimage.Image.Save(Path.Combine(skinfolder, "stop.bmp"));
                    stopmoverimage.Image.Save(Path.Combine(skinfolder, "stopmoverimage.bmp"));
                    stopmpressedimage.Image.Save(Path.Combine(skinfolder, "stopmpressedimage.bmp"));
                }
                // This next button calls player.controls.next(). Its three images are saved under
                // names that match its attributes.
                if (nextc == 1)
                {
                    sw.WriteLine("<Button id=\"Button3\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + nextxin + "\" top=\"" + nextyin + "\" upToolTip=\"Next\" cursor=\"hand\" image=\"next.bmp\" hoverImage=\"nextmoverimage.bmp\" downImage=\"nextmpressedimage.bmp\" onClick=\"jscript:player.controls.next();\"/>");
                    nextimage.Image.Save(Path.Combine(skinfolder, "next.bmp"));
                    nextmoverimage.Image.Save(Path.Combine(skinfolder, "nextmoverimage.bmp"));
                    nextmpressedimage.Image.Save(Path.Combine(skinfolder, "nextmpressedimage.bmp"));
                }
                // This previous button calls player.controls.previous(), with the same three-image
                // pattern.
                if (prevc == 1)
                {
                    sw.WriteLine("<Button id=\"Button4\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + prevxin + "\" top=\"" + prevyin + "\" upToolTip=\"Previous\" cursor=\"hand\" image=\"prev.bmp\" hoverImage=\"prevmoverimage.bmp\" downImage=\"prevmpressedimage.bmp\" onClick=\"jscript:player.controls.previous();\"/>");
                    previmage.Image.Save(Path.Combine(skinfolder, "prev.bmp"));
                    prevmoverimage.Image.Save(Path.Combine(skinfolder, "prevmoverimage.bmp"));
                    prevmpressedimage.Image.Save(Path.Combine(skinfolder, "prevmpressedimage.bmp"));
                }
                // The minimize button acts on the view itself, not the player.
                if (minc == 1)
                {
                    sw.WriteLine("<Button id=\"Button5\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + minxin + "\" top=\"" + minyin + "\" upToolTip=\"Minimize\" cursor=\"hand\" image=\"min.bmp\" hoverImage=\"minmoverimage.bmp\" downImage=\"minmpressedimage.bmp\" onClick=\"jscript:view.minimize();\"/>");
                    minimage.Image.Save(Path.Combine(skinfolder, "min.bmp"));
                    minmoverimage.Image.Save(Path.Combine(skinfolder, "minmoverimage.bmp"));
                    minmpressedimage.Image.Save(Path.Combine(skinfolder, "minmpressedimage.bmp"));
                }
                // The max button's tooltip is "Restore" and its click calls
                // view.returnToMediaCenter().
                if (maxc == 1)
                {
                    sw.WriteLine("<Button id=\"Button6\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + maxxin + "\" top=\"" + maxyin + "\" upToolTip=\"Restore\" cursor=\"hand\" image=\"max.bmp\" hoverImage=\"maxmoverimage.bmp\" downImage=\"maxmpressedimage.bmp\" onClick=\"jscript:view.returnToMediaCenter();\"/>");
                    maximage.Image.Save(Path.Combine(skinfolder, "max.bmp"));
                    maxmoverimage.Image.Save(Path.Combine(skinfolder, "maxmoverimage.bmp"));
                    maxmpressedimage.Image.Save(Path.Combine(skinfolder, "maxmpressedimage.bmp"));
                }
                // The close button calls view.close() on the skin's main view.
                if (closec == 1)
                {
                    sw.WriteLine("<Button id=\"Button7\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + closexin + "\" top=\"" + closeyin + "\" upToolTip=\"Close\" cursor=\"hand\" image=\"close.bmp\" hoverImage=\"closemoverimage.bmp\" downImage=\"closempressedimage.bmp\" onClick=\"jscript:view.close();\"/>");
                    closeimage.Image.Save(Path.Combine(skinfolder, "close.bmp"));
                    closemoverimage.Image.Save(Path.Combine(skinfolder, "closemoverimage.bmp"));
                    closempressedimage.Image.Save(Path.Combine(skinfolder, "closempressedimage.bmp"));
                }
                // The click calls openFile(), which no written element defines. The view's only
                // script file is actions.js.
                if (openfilec == 1)
                {
                    sw.WriteLine("<Button id=\"Button8\" visible=\"true\" transparencyColor=\"#FF00FF\" left=\"" + openfilexin + "\" top=\"" + openfileyin + "\" upToolTip=\"Open File\" cursor=\"hand\" image=\"openfile.bmp\" hoverImage=\"openfilemoverimage.bmp\" downImage=\"openfilempressedimage.bmp\" onClick=\"jscript:openFile();\"/>");
                    openfileimage.Image.Save(Path.Combine(skinfolder, "openfile.bmp"));
                    openfilemoverimage.Image.Save(Path.Combine(skinfolder, "openfilemoverimage.bmp"));
                    openfilempressedimage.Image.Save(Path.Combine(skinfolder, "openfilempressedimage.bmp"));
                }
                // The playlist button and the plWindow view written after the main view share
                // playlistc, so both are written or neither. Its images come from the playlist
                // boxes but are saved as pl, plmoverimage and plmpressedimage.
                if (playlistc == 1)
                {
                    sw.WriteLine("<Button id=\"Button9\" visible=\"True\" transparencyColor=\"#FF00FF\" left=\"" + playlistxin + "\" top=\"" + playlistyin + "\" upToolTip=\"Playlist\" cursor=\"hand\" image=\"pl.bmp\" hoverImage=\"plmoverimage.bmp\" downImage=\"plmpressedimage.bmp\"  onClick=\"openView('plWindow','plViewer');\" onMouseOver=\"updateToolTip('plViewer','openPl','Pl')\"/>");
                    playlistimage.Image.Save(Path.Combine(skinfolder, "pl.bmp"));
                    playlistmoverimage.Image.Save(Path.Combine(skinfolder, "plmoverimage.bmp"));
                    playlistmpressedimage.Image.Save(Path.Combine(skinfolder, "plmpressedimage.bmp"));
                }
                // The video button opens vidWindow, the view written below under the same videoc
                // flag.
                if (videoc == 1)
                {
                    sw.WriteLine("<Button id=\"Button10\" visible=\"True\" transparencyColor=\"#FF00FF\" left=\"" + videoxin + "\" top=\"" + videoyin + "\" upToolTip=\"Video\" cursor=\"hand\" image=\"videoimage.bmp\" hoverImage=\"videomoverimage.bmp\" downImage=\"videompressedimage.bmp\" onClick=\"openView('vidWindow','vidViewer');\" onMouseOver=\"updateToolTip('vidViewer','openvid','vid')\"/>");
                    videoimage.Image.Save(Path.Combine(skinfolder, "videoimage.bmp"));
                    videomoverimage.Image.Save(Path.Combine(skinfolder, "videomoverimage.bmp"));
                    videompressedimage.Image.Save(Path.Combine(skinfolder, "videompressedimage.bmp"));
                }
                // The equalizer button opens 'eqWindow', the view written further down.
                if (eqc == 1)
                {
                    // As with the main buttons, the images written are eqimage's, and the hover
                    // and pressed images come from the btneq boxes.
                    sw.WriteLine("<Button id=\"Button11\" visible=\"True\" transparencyColor=\"#FF00FF\" left=\"" + eqxin + "\" top=\"" + eqyin + "\" upToolTip=\"Equalizer\" cursor=\"hand\" image=\"eqimage.bmp\" hoverImage=\"eqmoverimage.bmp\" downImage=\"eqmpressedimage.bmp\"  onClick=\"openView('eqWindow','eqViewer');\"/>");
                    eqimage.Image.Save(Path.Combine(skinfolder, "eqimage.bmp"));
                    btneqmoverimage.Image.Save(Path.Combine(skinfolder, "eqmoverimage.bmp"));
                    btneqmpressedimage.Image.Save(Path.Combine(skinfolder, "eqmpressedimage.bmp"));
                }
                // The text's width and height come from the label's current size, and its value is
                // bound to the current media's name.
                if (songnamec == 1)
                {
                    // Font size is a float, so its text form follows the current culture, and a
                    // culture that uses a comma decimal separator would write e.g. "8,25". The
                    // colour is written as the player reads it: a known name like "Red" or #RRGGBB.
                    sw.WriteLine("<Text id=\"Text0\" visible=\"True\" left=\"" + songnamexin + "\" top=\"" + songnameyin + "\" fontFace=\"" + lblsongname.Font.Name + "\" fontSize=\"" + lblsongname.Font.Size + "\" width=\"" + lblsongname.Width + "\" height=\"" + lblsongname.Height + "\" justification=\"center\" wordWrap=\"0\" scrolling =\"true\" scrollingDelay=\"0\" scrollingAmount=\"2\" foregroundColor=\"" + ColorTranslator.ToHtml(cd.Color) + "\" hoverForegroundColor=\"" + ColorTranslator.ToHtml(cd.Color) + "\" value=\"wmpprop:player.currentMedia.name\" value_onchange=\"scrolling=false;moveTo(left,top,5000);\" onendmove=\"scrolling=textWidth&gt;width;\"/>");
                }
                // The time text shows the player's current position string and uses the label's
                // current size.
                if (timec == 1)
                {
                    // The time text takes the same Font.Size and colour formatting as the song
                    // name, using lbltime and cd2.
                    sw.WriteLine("<Text id=\"Text1\" visible=\"True\" left=\"" + timexin + "\" top=\"" + timeyin + "\" width=\"" + lbltime.Size.Width + "\" height=\"" + lbltime.Size.Height + "\" fontFace=\"" + lbltime.Font.Name + "\" fontSize=\"" + lbltime.Font.Size + "\" wordWrap=\"0\" justification=\"center\" foregroundColor=\"" + ColorTranslator.ToHtml(cd2.Color) + "\" hoverForegroundColor=\"" + ColorTranslator.ToHtml(cd2.Color) + "\" value=\"wmpprop:player.controls.currentPositionString\"/>");
                }
                // Both branches save the same three images. The vertical one differs only by
                // direction="vertical". The slider maps 0 to 100 onto the player volume.
                if (volumec == 1)
                {
                    if (vervol == 1)
                    {
                        sw.WriteLine("<Slider id=\"Slider0\" left=\"" + volxin + "\" top=\"" + volyin + "\" bordersize=\"10\" toolTip=\"Volume\" cursor=\"hand\" direction=\"vertical\" transparencyColor=\"#FF00FF\" slide=\"false\" backgroundImage=\"volume.bmp\" backgroundHoverImage=\"volume.bmp\" thumbImage=\"volthumb1.bmp\" thumbHoverImage=\"volthumb2.bmp\" value=\"wmpprop:player.settings.volume\" value_onchange=\"jscript:player.settings.volume=value;\" min=\"0\" max=\"100\"/>");
                        volimage.Image.Save(Path.Combine(skinfolder, "volume.bmp"));
                        volthumb1.Image.Save(Path.Combine(skinfolder, "volthumb1.bmp"));
                        volthumb2.Image.Save(Path.Combine(skinfolder, "volthumb2.bmp"));
                    }
                    else
                    {
                        sw.WriteLine("<Slider id=\"Slider0\" left=\"" + volxin + "\" top=\"" + volyin + "\" bordersize=\"10\" toolTip=\"Volume\" cursor=\"hand\" transparencyColor=\"#FF00FF\" slide=\"false\" backgroundImage=\"volume.bmp\" backgroundHoverImage=\"volume.bmp\" thumbImage=\"volthumb1.bmp\" thumbHoverImage=\"volthumb2.bmp\" value=\"wmpprop:player.settings.volume\" value_onchange=\"jscript:player.settings.volume=value;\" min=\"0\" max=\"100\"/>");
                        volimage.Image.Save(Path.Combine(skinfolder, "volume.bmp"));
                        volthumb1.Image.Save(Path.Combine(skinfolder, "volthumb1.bmp"));
                        volthumb2.Image.Save(Path.Combine(skinfolder, "volthumb2.bmp"));
                    }
                }
                // The position is set only on onDragEnd, not while dragging. max is bound to the
                // media's duration, and every thumb state uses the copied sliderthumb.bmp. As with
                // volume, the two branches differ only by direction="vertical".
                if (seekc == 1)
                {
                    if (verticleseek.Checked)
                    {
                        sw.WriteLine("<Slider id=\"Slider1\" visible=\"True\" left=\"" + seekimagexin + "\" top=\"" + seekimageyin + "\" toolTip=\"Position\" cursor=\"hand\" direction=\"vertical\" transparencyColor=\"#FF00FF\" slide=\"false\" backgroundImage=\"seek1.bmp\" backgroundHoverImage=\"seek1.bmp\" foregroundHoverImage=\"seek2.bmp\" foregroundImage=\"seek2.bmp\" disabledImage=\"seek1.bmp\" thumbImage=\"sliderthumb.bmp\" thumbHoverImage=\"sliderthumb.bmp\" thumbDownImage=\"sliderthumb.bmp\" thumbDisabledImage=\"sliderthumb.bmp\" value=\"wmpprop:player.controls.currentPosition\" onDragEnd=\"jscript:player.controls.currentPosition=value;\" min=\"0\" max=\"wmpprop:player.currentMedia.duration\"/>");
                        seekimage1.Image.Save(Path.Combine(skinfolder, "seek1.bmp"));
                        seekimage2.Image.Save(Path.Combine(skinfolder, "seek2.bmp"));
                    }
                    else
                    {
                        sw.WriteLine("<Slider id=\"Slider1\" visible=\"True\" left=\"" + seekimagexin + "\" top=\"" + seekimageyin + "\" toolTip=\"Position\" cursor=\"hand\" transparencyColor=\"#FF00FF\" slide=\"false\" backgroundImage=\"seek1.bmp\" backgroundHoverImage=\"seek1.bmp\" foregroundHoverImage=\"seek2.bmp\" foregroundImage=\"seek2.bmp\" disabledImage=\"seek1.bmp\" thumbImage=\"sliderthumb.bmp\" thumbHoverImage=\"sliderthumb.bmp\" thumbDownImage=\"sliderthumb.bmp\" thumbDisabledImage=\"sliderthumb.bmp\" value=\"wmpprop:player.controls.currentPosition\" onDragEnd=\"jscript:player.controls.currentPosition=value;\" min=\"0\" max=\"wmpprop:player.currentMedia.duration\"/>");
                        seekimage1.Image.Save(Path.Combine(skinfolder, "seek1.bmp"));
                        seekimage2.Image.Save(Path.Combine(skinfolder, "seek2.bmp"));
                    }
                }

                
                // The visualizer is a tiled subview whose background is visimage's image saved as
                // subview0.bmp. Inside it, an effects element at 0,0 fills the box's size.
                if (visc == 1)
                {
                    sw.WriteLine("<Subview id=\"SubView0\" left=\"" + visxin + "\" top=\"" + visyin + "\" visible=\"True\" horizontalAlignment=\"right\" verticalAlignment=\"bottom\" transparencyColor=\"#FF00FF\" onMouseDown=\"jscript:SubView0.;\" backgroundImage=\"subview0.bmp\" backgroundTiled=\"True\">");
                    sw.WriteLine("<EFFECTS id=\"ctrlVis\" visible=\"true\" top=\"0\" left=\"0\" width=\"" + visimage.Width + "\" height=\"" + visimage.Height + "\" windowed=\"false\" allowall=\"true\" currentEffectType=\"wmpprop:mediacenter.effectType\" currentPreset=\"wmpprop:mediacenter.effectPreset\" onClick=\"if (event.shiftKey) { if (event.ctrlKey) ctrlVis.previousEffect(); else ctrlVis.Previous();} else { if (event.ctrlKey) ctrlVis.nextEffect(); else ctrlVis.Next(); }mediacenter.effectType=currentEffectType; mediacenter.effectPreset=currentPreset\"/>");
                    sw.WriteLine("</Subview>");
                    visimage.Image.Save(Path.Combine(skinfolder, "subview0.bmp"));
                }
                // This closes mainWindow. The optional views after it are siblings inside Theme,
                // and each is written only when its button's flag is set.
                sw.WriteLine("</View>");
                // plWindow takes its size from the playlist box, which SetImage resized to its
                // image, so the view matches playlist.bmp. The list area comes from
                // actualplaylist's location and size, with no one-pixel shift.
                if (playlistc == 1)
                {
                    sw.WriteLine("<View id=\"plWindow\" Title=\"Playlist View\" backgroundColor=\"none\" titleBar=\"False\" width=\"" + playlist.Width + "\" height=\"" + playlist.Height + "\" backgroundImage=\"playlist.bmp\" transparencyColor=\"#FF00FF\" clippingColor=\"#FF00FF\" resizable=\"false\" scriptFile=\"actions.js\" onClose=\"JScript:OnViewClose('plWindow');\" onLoad=\"JScript:OnViewLoad('plWindow');\">");
                    // The subview's background is written with c1.Name, while the list below
                    // writes its four colours through ColorTranslator.ToHtml.
                    sw.WriteLine("<subview id=\"pl_bg\" zIndex=\"4\" top=\"" + actualplaylist.Location.Y + "\" left=\"" + actualplaylist.Location.X + "\" width=\"" + actualplaylist.Width + "\" height=\"" + actualplaylist.Height + "\" backgroundColor=\"" + c1.Name + "\">");
                    sw.WriteLine("<playlist id=\"pl\" width=\"" + actualplaylist.Width + "\" height=\"" + actualplaylist.Height + "\" backgroundColor=\"" + ColorTranslator.ToHtml(c1) + "\" foregroundcolor=\"" + ColorTranslator.ToHtml(c2) + "\" itemPlayingColor=\"" + ColorTranslator.ToHtml(c3) + "\" itemPlayingBackgroundColor=\"" + ColorTranslator.ToHtml(c4) + "\" disabledItemColor=\"#FFFFFF\"  columns=\"name=Name;artist=Artist;album=Album;duration=Time;\" playlistItemsVisible=\"true\" dropDownVisible=\"true\" allowItemEditing=\"true\" columnsVisible=\"true\" allowColumnSorting=\"true\"/>");
                    sw.WriteLine("</subview>");
                    sw.WriteLine("</View>");
                    playlist.Image.Save(Path.Combine(skinfolder, "playlist.bmp"));
                }
                // vidWindow is sized from the video box. The video area comes from actualvideo,
                // and SnapToVideo is called both when the view loads and when a video starts.
                if (videoc == 1)
                {
                    sw.WriteLine("<View id=\"vidWindow\" Title=\"Video Window\" backgroundColor=\"none\" backgroundImage=\"video.bmp\" titleBar=\"False\" width=\"" + video.Width + "\" height=\"" + video.Height + "\" transparencyColor=\"#FF00FF\" clippingColor=\"#FF00FF\" resizable=\"false\" scriptFile=\"actions.js\" onLoad=\"SnapToVideo();\">");
                    sw.WriteLine("<subview id=\"videoRgn\" zIndex=\"4\" top=\"" + actualvideo.Location.Y + "\" left=\"" + actualvideo.Location.X + "\" width=\"" + actualvideo.Width + "\" height=\"" + actualvideo.Height + "\" backgroundColor=\"#000000\">");
                    sw.WriteLine("<WMPVIDEO id=\"VideoWin\" zIndex=\"1\" top=\"0\" left=\"0\" width=\"" + actualvideo.Width + "\" height=\"" + actualvideo.Height + "\" backgroundColor=\"#000000\" fullScreen=\"false\" stretchToFit=\"true\" shrinkToFit=\"true\" onvideostart=\"SnapToVideo();\"/>");
                    sw.WriteLine("</subview>");
                    sw.WriteLine("</View>");
                    video.Image.Save(Path.Combine(skinfolder, "video.bmp"));
                }
                // The equalizer view holds one settings element, an on/off button and ten vertical
                // band sliders. Its six bitmaps are saved before the view is closed.
                if (eqc == 1)
                {
                    // The on/off button and the ten band sliders each get the same one-pixel X
                    // shift as the main buttons.
                    int eqonx = eqon.Location.X - 1;
                    int eqony = eqon.Location.Y;
                    int eq1x = eq1.Location.X - 1;
                    int eq1y = eq1.Location.Y;
                    int eq2x = eq2.Location.X - 1;
                    int eq2y = eq2.Location.Y;
                    int eq3x = eq3.Location.X - 1;
                    int eq3y = eq3.Location.Y;
                    int eq4x = eq4.Location.X - 1;
                    int eq4y = eq4.Location.Y;
                    int eq5x = eq5.Location.X - 1;
                    int eq5y = eq5.Location.Y;
                    int eq6x = eq6.Location.X - 1;
                    int eq6y = eq6.Location.Y;
                    int eq7x = eq7.Location.X - 1;
                    int eq7y = eq7.Location.Y;
                    int eq8x = eq8.Location.X - 1;
                    int eq8y = eq8.Location.Y;
                    int eq9x = eq9.Location.X - 1;
                    int eq9y = eq9.Location.Y;
                    int eq10x = eq10.Location.X - 1;
                    int eq10y = eq10.Location.Y;
                    // The window is sized from eqmain, which SetImage resized to its image, so it
                    // matches eqmain.bmp.
                    sw.WriteLine("<View id=\"eqWindow\" Title=\"EQ\" backgroundColor=\"none\" titleBar=\"False\" width=\"" + eqmain.Width + "\" height=\"" + eqmain.Height + "\" backgroundImage=\"eqmain.bmp\" transparencyColor=\"#FF00FF\" clippingColor=\"#FF00FF\" resizable=\"false\" scriptFile=\"actions.js\" onClose=\"JScript:OnViewClose('eqWindow');\" onLoad=\"JScript:OnViewLoad('eqWindow');\">");
                    // The settings element has id eq. The button and sliders below read and set
                    // eq.bypass and eq.gainLevel1 to eq.gainLevel10 through that id, and a change
                    // to bypass calls UpdateEQMode.
                    sw.WriteLine("<EQUALIZERSETTINGS id=\"eq\" tabStop=\"false\" classid=\"clsid:93EB32F5-87B1-45ad-ACC6-0F2483DB83BB\" bypass_onchange=\"UpdateEQMode();\" splineTension=\"0\" enableSplineTension=\"true\"/>");
                    // The button is sticky. Its down state is bound to !eq.bypass, and each click
                    // flips bypass, so eqoff.bmp shows while the equalizer is on.
                    sw.WriteLine("<BUTTON id=\"cmdEQ\" image=\"eqon.bmp\" downImage=\"eqoff.bmp\" top=\"" + eqony + "\" left=\"" + eqonx + "\" width=\"" + eqon.Width + "\" height=\"" + eqon.Height + "\" onClick=\"eq.bypass=!eq.bypass;\" sticky=\"true\" upTooltip=\"ON/OFF\" down=\"jscript:!eq.bypass\"/>");
                    // Each band runs from -14 to 14 and is enabled only while bypass is off.
                    // Without Shift, value_onchange sets that band's gain directly. With Shift, it
                    // doesn't, and DoShiftSensitiveEQ gets the event, the band number and the
                    // value at drag end. The tab characters inside the strings only separate
                    // attributes.
                    sw.WriteLine("<slider left=\"" + eq1x + "\" top=\"" + eq1y + "\" id=\"eq1\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel1\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel1 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,1,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq2x + "\" top=\"" + eq2y + "\" id=\"eq2\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel2\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel2 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,2,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq3x + "\" top=\"" + eq3y + "\" id=\"eq3\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel3\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel3 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,3,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq4x + "\" top=\"" + eq4y + "\" id=\"eq4\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel4\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel4 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,4,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq5x + "\" top=\"" + eq5y + "\" id=\"eq5\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel5\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel5 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,5,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq6x + "\" top=\"" + eq6y + "\" id=\"eq6\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel6\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel6 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,6,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq7x + "\" top=\"" + eq7y + "\" id=\"eq7\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel7\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel7 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,7,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq8x + "\" top=\"" + eq8y + "\" id=\"eq8\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel8\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel8 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,8,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq9x + "\" top=\"" + eq9y + "\" id=\"eq9\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel9\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel9 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,9,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    sw.WriteLine("<slider left=\"" + eq10x + "\" top=\"" + eq10y + "\" id=\"eq10\" thumbDownImage=\"eqt1.bmp\"\tthumbImage=\"eqt2.bmp\"\tbackgroundimage=\"eqbar.bmp\"\tbordersize=\"7\" min=\"-14\" max=\"14\"\tdirection=\"vertical\" visible=\"true\"\tenabled=\"wmpprop:!eq.bypass\" value=\"wmpprop:eq.gainLevel10\" value_onchange=\"toolTip = Math.round(value); if (!event.shiftKey) eq.gainLevel10 = value;\"\tondragend=\"DoShiftSensitiveEQ(event,10,value);\" toolTip=\"jscript:Math.round(value)\"/>");
                    // These six saves supply the names the equalizer XML above uses.
                    eqmain.Image.Save(Path.Combine(skinfolder, "eqmain.bmp"));
                    // All ten sliders name eqbar.bmp, which is taken only from eq1's image, so the
                    // other band boxes' images are not written.
                    eq1.Image.Save(Path.Combine(skinfolder, "eqbar.bmp"));
                    thumb1.Image.Save(Path.Combine(skinfolder, "eqt1.bmp"));
                    thumb2.Image.Save(Path.Combine(skinfolder, "eqt2.bmp"));
                    eqon.Image.Save(Path.Combine(skinfolder, "eqon.bmp"));
                    eqoff.Image.Save(Path.Combine(skinfolder, "eqoff.bmp"));
                    sw.WriteLine("</View>");
                }
                // Theme is the root element, so this closes the document.
                sw.WriteLine("</Theme>");
                // All XML is complete at this point, but it is still in the writer's buffer.
                progressbar.Value = 40;
                // Closing the writer flushes the buffered text to the file. Nothing is written to
                // disk until this point. If an exception is thrown before it, finally closes both,
                // and the .wms holds what was written up to the failure.
                sw.Close();
                // Closing the StreamWriter already closes the stream it wraps, so this second
                // close has no further effect.
                fs.Close();
                progressbar.Value = 50;
                // The UI thread is blocked for 6000 ms, six seconds, before main.bmp is saved.
                Thread.Sleep(6000);
                progressbar.Value = 60;
                // main.bmp is saved after the theme file is closed. If this save fails, the catch
                // runs and the finished .wms names a main.bmp that isn't in the folder.
                mainimage.Image.Save(Path.Combine(skinfolder, "main.bmp"));
            }
            catch
            {
                // Every exception gets this one message, whether from an empty picture box, a
                // missing support file or a file system error, and the exception's details are not
                // shown.
                MessageBox.Show("Please select all images which you are using SKIN IS INCOMPLETE and WILL NOT WORK");
            }
            finally
            {
                // finally runs after a successful build too. Closing an already closed writer or
                // stream again does nothing, so the null checks only cover failures before they
                // were created.
                if (sw != null) sw.Close();
                if (fs != null) fs.Close();
            }
        }
    }
}
