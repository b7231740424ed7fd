/*
 * Tests Frm_main by filling its two text boxes and clicking its save button. Each test gets a
 * fresh temporary folder. The two option files beside the executable are deleted before and after
 * each test, so no test sees another's files. A 50 ms timer records the text of each message box
 * and then closes it. This lets a click that would block on the box return.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace CreateAccdata.Tests
{
    // Drives Frm_main as its user does: fill the two boxes and press Create. A timer that runs inside
    // the message box's own modal loop records each message box's text and closes it.
    public class Frm_mainTests : IDisposable
    {
        /// <summary>
        /// A GUID makes the folder unique, so files left from an earlier run cannot match the
        /// asserted paths.
        /// </summary>
        private readonly string dir = Path.Combine(Path.GetTempPath(), "CreateAccdataTests-" + Guid.NewGuid().ToString("N"));
        /// <summary>
        /// Frm_main reads and writes these files in the startup folder, which every test shares.
        /// </summary>
        private readonly string options = Path.Combine(Application.StartupPath, "DatabaseOption.txt");
        private readonly string language = Path.Combine(Application.StartupPath, "LanguageOption.txt");
        private readonly List<string> messages = new List<string>();
        private Frm_main form;

        public Frm_mainTests()
        {
            Directory.CreateDirectory(dir);
            File.Delete(options);
            File.Delete(language);
        }

        public void Dispose()
        {
            form.Dispose();
            Directory.Delete(dir, true);
            File.Delete(options);
            File.Delete(language);
        }

        private T Get<T>(string name)
        {
            // The controls are read through non-public instance properties of the form, looked up
            // by name.
            return (T)typeof(Frm_main).GetProperty(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(form);
        }

        private void Create(string folder, string name)
        {
            // One form is created per test and reused on later calls. The empty-input test
            // therefore clicks the same form twice.
            if (form == null)
            {
                form = new Frm_main();
                form.Show();
            }
            Get<TextBox>("TxtFolder").Text = folder;
            Get<TextBox>("TxtFilename").Text = name;
            // The timer starts before the click because PerformClick does not return while a
            // message box is open. Tick is then dispatched by the message box's modal loop, and
            // the using block stops the timer after the click finishes.
            using (var timer = new Timer { Interval = 50 })
            {
                timer.Tick += (s, e) =>
                {
                    // ToList takes a copy of the open forms first, because closing a box changes
                    // Application.OpenForms during the loop.
                    foreach (var box in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToList())
                    {
                        messages.Add((string)box.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(box));
                        box.Close();
                    }
                };
                timer.Start();
                Get<Button>("BtnSave").PerformClick();
            }
        }

        [Fact]
        public void CreateCopiesTemplateAndWritesDatabaseOption()
        {
            Create(dir, "Sales");

            Assert.Equal(File.ReadAllBytes(Path.Combine(Application.StartupPath, "Data", "tmpdb.mdb")), File.ReadAllBytes(Path.Combine(dir, "Sales.mdb")));
            // Expected file contents: eight lines, holding the full path of the new .mdb and
            // otherwise fixed values.
            Assert.Equal(new[] { "0", dir + @"\Sales.mdb", "", "", "", "", "0", "S" }, File.ReadAllLines(options));
            Assert.Equal(new[] { "สร้างฐานข้อมูลเสร็จสิ้นโดยสมบรูณ์ " }, messages);
            Assert.True(form.IsDisposed);
        }

        [Fact]
        public void EmptyNameOrFolderWarnsInTheLanguageOfLanguageOption()
        {
            File.WriteAllText(language, "EN\r\n");

            // The name is blank on the first call and the folder on the second, so the two
            // warnings are expected in that order, in English because of "EN".
            Create(dir, "");
            Create("", "Sales");

            Assert.Equal(new[] { "Please enter database file name  ! ", "Please select directory ! " }, messages);
            Assert.Equal("Create Database", Get<ToolTip>("ToolTip").GetToolTip(Get<Button>("BtnSave")));
            // A failed check must leave the folder empty and write no option file.
            Assert.Empty(Directory.GetFileSystemEntries(dir));
            Assert.False(File.Exists(options));
        }

        [Fact]
        public void ExistingNameShowsErrorAndKeepsDatabaseOption()
        {
            File.WriteAllText(options, "old");
            File.WriteAllText(Path.Combine(dir, "Sales.mdb"), "data");

            // The target file already exists. The expected outcome is an error box, no change to
            // either file, and the form left open.
            Create(dir, "Sales");

            Assert.StartsWith("ไม่สามารถจัดการข้อมูล เนื่องจาก ", Assert.Single(messages));
            Assert.Equal("old", File.ReadAllText(options));
            Assert.Equal("data", File.ReadAllText(Path.Combine(dir, "Sales.mdb")));
            Assert.False(form.IsDisposed);
        }
    }
}
