using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using System.Xml;
using Xunit;

namespace SkinMaker.Tests
{
    public class BuildTests
    {
        // Job 18: images on the canvas, a name and a folder, then build() writes the skin.
        [Fact]
        public void BuildWritesWellFormedSkinAndTheBitmapsItNames()
        {
            string folder = Build(form =>
            {
                foreach (PictureBox box in new[] { form.mainimage, form.playimage, form.playmoverimage, form.plaympressedimage,
                    form.pauseimage, form.pausemoverimage, form.pausempressedimage, form.volimage, form.volthumb1, form.volthumb2,
                    form.playlistimage, form.playlistmoverimage, form.playlistmpressedimage })
                    form.SetImage(box, new Bitmap(4, 4));
                form.SetImage(form.playlist, new Bitmap(380, 280));
                form.cd2.Color = Color.FromArgb(18, 52, 86);
                // A click on the time text picks its colour.
                typeof(Control).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form.lbltime, new object[] { EventArgs.Empty });
            });

            var wms = new XmlDocument();
            wms.Load(Path.Combine(folder, "Test.wms"));
            string[] named = wms.SelectNodes("//@*").Cast<XmlAttribute>()
                .Where(a => a.Value.EndsWith(".bmp")).Select(a => a.Value).Distinct().OrderBy(n => n).ToArray();
            string[] written = Directory.GetFiles(folder, "*.bmp").Select(Path.GetFileName).OrderBy(n => n).ToArray();
            Assert.Equal(new[] { "main.bmp", "pause.bmp", "pausemoverimage.bmp", "pausempressedimage.bmp", "pl.bmp", "play.bmp",
                "playlist.bmp", "playmoverimage.bmp", "plaympressedimage.bmp", "plmoverimage.bmp", "plmpressedimage.bmp",
                "sliderthumb.bmp", "volthumb1.bmp", "volthumb2.bmp", "volume.bmp" }, written);
            Assert.Equal(written.Where(n => n != "sliderthumb.bmp"), named);
            Assert.True(File.Exists(Path.Combine(folder, "actions.js")));
            XmlElement play = (XmlElement)wms.SelectSingleNode("//Button[@id='Button0']");
            Assert.Equal("9", play.GetAttribute("left"));
            Assert.Equal("10", play.GetAttribute("top"));
            // A view takes its background image's size; a chosen colour is written as #RRGGBB.
            XmlElement playlistView = (XmlElement)wms.SelectSingleNode("//View[@id='plWindow']");
            Assert.Equal("380x280", playlistView.GetAttribute("width") + "x" + playlistView.GetAttribute("height"));
            Assert.Equal("#123456", ((XmlElement)wms.SelectSingleNode("//Text[@id='Text1']")).GetAttribute("foregroundColor"));
        }

        // A missing hover image stops the build: the definition written so far is closed, with the
        // name and author kept inside their attributes.
        [Fact]
        public void IncompleteBuildClosesTheDefinition()
        {
            string folder = Build(form => form.SetImage(form.playimage, new Bitmap(4, 4)), "Tom & \"Jerry\"");
            string wms = File.ReadAllText(Path.Combine(folder, "Test.wms"));
            Assert.Contains("author=\"Tom &amp; &quot;Jerry&quot;\"", wms);
        }

        // Runs build() on a form set up as given, with the program's own folder not the current one,
        // answering its message boxes; returns the skin folder.
        static string Build(Action<Form1> setup, string author = "Me")
        {
            string folder = Path.Combine(Path.GetTempPath(), "wmptest-" + Guid.NewGuid().ToString("N"));
            Environment.CurrentDirectory = Path.GetTempPath();
            Exception failure = null;
            var ui = new Thread(() =>
            {
                try
                {
                    // The colour dialog and build()'s message boxes are modal; the timer answers them.
                    var answer = new System.Windows.Forms.Timer { Interval = 100 };
                    answer.Tick += (s, e) =>
                    {
                        Form box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal);
                        if (box != null) box.DialogResult = DialogResult.OK;
                    };
                    answer.Start();
                    var form = new Form1();
                    setup(form);
                    form.filename = "Test";
                    form.author = author;
                    form.skinfolder = folder;
                    form.build();
                    answer.Stop();
                }
                catch (Exception ex) { failure = ex; }
            });
            ui.SetApartmentState(ApartmentState.STA);
            ui.Start();
            ui.Join();
            Assert.Null(failure);
            return folder;
        }
    }
}
