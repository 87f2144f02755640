using System;
using System.Drawing;
using System.IO;
using System.Linq;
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
            string folder = Path.Combine(Path.GetTempPath(), "wmptest-" + Guid.NewGuid().ToString("N"));
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory;
            Exception failure = null;
            var ui = new Thread(() =>
            {
                try
                {
                    var form = new Form1();
                    foreach (PictureBox box in new[] { form.mainimage, form.playimage, form.playmoverimage, form.plaympressedimage,
                        form.pauseimage, form.pausemoverimage, form.pausempressedimage, form.volimage, form.volthumb1, form.volthumb2 })
                        form.SetImage(box, new Bitmap(4, 4));
                    form.filename = "Test";
                    form.author = "Me";
                    form.skinfolder = folder;
                    // build() first shows a modal message box; the timer answers it.
                    var answer = new System.Windows.Forms.Timer { Interval = 100 };
                    answer.Tick += (s, e) =>
                    {
                        Form box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal);
                        if (box != null) box.DialogResult = DialogResult.OK;
                    };
                    answer.Start();
                    form.build();
                    answer.Stop();
                }
                catch (Exception ex) { failure = ex; }
            });
            ui.SetApartmentState(ApartmentState.STA);
            ui.Start();
            ui.Join();
            Assert.Null(failure);

            var wms = new XmlDocument();
            wms.Load(Path.Combine(folder, "Test.wms"));
            string[] named = wms.SelectNodes("//@*").Cast<XmlAttribute>()
                .Where(a => a.Value.EndsWith(".bmp")).Select(a => a.Value).Distinct().OrderBy(n => n).ToArray();
            string[] written = Directory.GetFiles(folder, "*.bmp").Select(Path.GetFileName).OrderBy(n => n).ToArray();
            Assert.Equal(new[] { "main.bmp", "pause.bmp", "pausemoverimage.bmp", "pausempressedimage.bmp", "play.bmp",
                "playmoverimage.bmp", "plaympressedimage.bmp", "sliderthumb.bmp", "volthumb1.bmp", "volthumb2.bmp", "volume.bmp" }, written);
            Assert.Equal(written.Where(n => n != "sliderthumb.bmp"), named);
            Assert.True(File.Exists(Path.Combine(folder, "actions.js")));
            XmlElement play = (XmlElement)wms.SelectSingleNode("//Button[@id='Button0']");
            Assert.Equal("9", play.GetAttribute("left"));
            Assert.Equal("10", play.GetAttribute("top"));
        }
    }
}
