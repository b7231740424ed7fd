using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace CreateAccdata
{
    [DesignerGenerated()]
    public partial class Frm_main : Form
    {
        private IContainer components;

        private static List<WeakReference> __ENCList = new List<WeakReference>();

        public Frm_main()
        {
            Load += Frm_main_Load;
            __ENCAddToList(this);
            myLanguage = "TH";
            mErrorMsg = "ไม่สามารถจัดการข้อมูล เนื่องจาก ";
            mOKMsg = "สร้างฐานข้อมูลเสร็จสิ้นโดยสมบรูณ์ ";
            mFilenameMsg = "กรุณาป้อนชื่อฐานข้อมูลที่ต้องการสร้าง ! ";
            mDirectoryMsg = "กรุณาเลือก Directory ที่ต้องการเก็บแฟ้มฐานข้อมูล ! ";
            InitializeComponent();
        }

        [DebuggerNonUserCode()]
        static void __ENCAddToList(object value)
        {
            int i, count;
            List<WeakReference> list = __ENCList;
            lock (list)
            {
                if (__ENCList.Count == __ENCList.Capacity)
                {
                    // Compact the list to remove items with weakreferences to dead objects
                    i = 0;
                    int loopTo = __ENCList.Count - 1;
                    for (count = 0; count <= loopTo; count++)
                    {
                        var item = __ENCList[count];
                        if (item.IsAlive)
                        {
                            if (count != i)
                            {
                                __ENCList[i] = __ENCList[count];
                            }
                            i += 1;
                        }
                    }
                    __ENCList.RemoveRange(i, __ENCList.Count - i);
                    __ENCList.Capacity = __ENCList.Count;
                }

                __ENCList.Add(new WeakReference(RuntimeHelpers.GetObjectValue(value)));
            }
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components is object)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        [DebuggerStepThrough()]
        void InitializeComponent() 
        {
            components = new Container();{ ComponentResourceManager resources = new ComponentResourceManager(typeof(Frm_main));
        GroupBox2 = new GroupBox();
        BtnOpenfile = new Button();
        TxtFolder = new TextBox();
        Label6 = new Label();
        BtnSave = new Button();
        TxtFilename = new TextBox();
        Label4 = new Label();
        BtnExit = new Button();
        PictureBox3 = new PictureBox();
        PictureBoxShow = new PictureBox();
        FolderBrowserDialog = new FolderBrowserDialog();
        ToolTip = new ToolTip(components);
        GroupBox2.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)PictureBox3).BeginInit();
        ((System.ComponentModel.ISupportInitialize)PictureBoxShow).BeginInit();
        SuspendLayout();
        // 
        // GroupBox2
        // 
        GroupBox2.Controls.Add(BtnOpenfile);
        GroupBox2.Controls.Add(TxtFolder);
        GroupBox2.Controls.Add(Label6);
        GroupBox2.Controls.Add(BtnSave);
        GroupBox2.Controls.Add(TxtFilename);
        GroupBox2.Controls.Add(Label4);
        GroupBox2.Location = new Point(159, 12);
        GroupBox2.Name = "GroupBox2";
        GroupBox2.Size = new Size(648, 218);
        GroupBox2.TabIndex = 39;
        GroupBox2.TabStop = false;
        GroupBox2.Text = "Database Name";
        // 
        // BtnOpenfile
        // 
        BtnOpenfile.Image = (Image)resources.GetObject("BtnOpenfile.Image");
        BtnOpenfile.Location = new Point(599, 110);
        BtnOpenfile.Name = "BtnOpenfile";
        BtnOpenfile.Size = new Size(27, 23);
        BtnOpenfile.TabIndex = 146;
        BtnOpenfile.TabStop = false;
        BtnOpenfile.UseVisualStyleBackColor = true;
        // 
        // TxtFolder
        // 
        TxtFolder.AcceptsTab = true;
        TxtFolder.Location = new Point(16, 111);
        TxtFolder.Name = "TxtFolder";
        TxtFolder.Size = new Size(580, 20);
        TxtFolder.TabIndex = 39;
        // 
        // Label6
        // 
        Label6.AutoSize = true;
        Label6.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 222);
        Label6.Location = new Point(15, 94);
        Label6.Name = "Label6";
        Label6.Size = new Size(112, 13);
        Label6.TabIndex = 38;
        Label6.Text = "Location FileName";
        // 
        // BtnSave
        // 
        BtnSave.Image = (Image)resources.GetObject("BtnSave.Image");
        BtnSave.ImageAlign = ContentAlignment.TopCenter;
        BtnSave.Location = new Point(508, 165);
        BtnSave.Name = "BtnSave";
        BtnSave.Size = new Size(118, 47);
        BtnSave.TabIndex = 36;
        BtnSave.TabStop = false;
        BtnSave.Text = "Create";
        BtnSave.TextAlign = ContentAlignment.BottomCenter;
        BtnSave.UseVisualStyleBackColor = true;
        // 
        // TxtFilename
        // 
        TxtFilename.AcceptsReturn = true;
        TxtFilename.Location = new Point(17, 70);
        TxtFilename.Name = "TxtFilename";
        TxtFilename.Size = new Size(611, 20);
        TxtFilename.TabIndex = 30;
        // 
        // Label4
        // 
        Label4.AutoSize = true;
        Label4.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 222);
        Label4.Location = new Point(16, 54);
        Label4.Name = "Label4";
        Label4.Size = new Size(97, 13);
        Label4.TabIndex = 29;
        Label4.Text = "Database Name";
        // 
        // BtnExit
        // 
        BtnExit.Image = (Image)resources.GetObject("BtnExit.Image");
        BtnExit.ImageAlign = ContentAlignment.TopCenter;
        BtnExit.Location = new Point(667, 512);
        BtnExit.Name = "BtnExit";
        BtnExit.Size = new Size(118, 47);
        BtnExit.TabIndex = 40;
        BtnExit.TabStop = false;
        BtnExit.Text = "Exit";
        BtnExit.TextAlign = ContentAlignment.BottomCenter;
        BtnExit.UseVisualStyleBackColor = true;
        // 
        // PictureBox3
        // 
        PictureBox3.Image = (Image)resources.GetObject("PictureBox3.Image");
        PictureBox3.Location = new Point(9, 2);
        PictureBox3.Name = "PictureBox3";
        PictureBox3.Size = new Size(144, 567);
        PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize;
        PictureBox3.TabIndex = 38;
        PictureBox3.TabStop = false;
        // 
        // PictureBoxShow
        // 
        PictureBoxShow.Image = (Image)resources.GetObject("PictureBoxShow.Image");
        PictureBoxShow.Location = new Point(159, 249);
        PictureBoxShow.Name = "PictureBoxShow";
        PictureBoxShow.Size = new Size(648, 235);
        PictureBoxShow.SizeMode = PictureBoxSizeMode.AutoSize;
        PictureBoxShow.TabIndex = 41;
        PictureBoxShow.TabStop = false;
        // 
        // Frm_main
        // 
        AutoScaleDimensions = new SizeF(6.0f, 13.0f);
        AutoScaleMode = AutoScaleMode.Font;
        ClientSize = new Size(819, 571);
        Controls.Add(GroupBox2);
        Controls.Add(BtnExit);
        Controls.Add(PictureBox3);
        Controls.Add(PictureBoxShow);
        Icon = (Icon)resources.GetObject("$this.Icon");
        KeyPreview = true;
        MaximizeBox = false;
        MinimizeBox = false;
        Name = "Frm_main";
        StartPosition = FormStartPosition.CenterScreen;
        Text = "Prisarix Create Access Database Utility Build : 23-12-2022";
        GroupBox2.ResumeLayout(false);
        GroupBox2.PerformLayout();
        ((System.ComponentModel.ISupportInitialize)PictureBox3).EndInit();
        ((System.ComponentModel.ISupportInitialize)PictureBoxShow).EndInit();
        ResumeLayout(false);
        PerformLayout();
    }
}
    private GroupBox _GroupBox2;

    internal virtual GroupBox GroupBox2
    {
        [DebuggerNonUserCode()]
        get
        {
            return _GroupBox2;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _GroupBox2 = value;
        }
    }

    private Button _BtnOpenfile;

    internal virtual Button BtnOpenfile
    {
        [DebuggerNonUserCode()]
        get
        {
            return _BtnOpenfile;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            EventHandler eventHandler = BtnOpenfile_Click;
            if (_BtnOpenfile != null)
            {
                _BtnOpenfile.Click -= eventHandler;
            }

            _BtnOpenfile = value;
            if (_BtnOpenfile != null)
            {
                _BtnOpenfile.Click += eventHandler;
            }
        }
    }

    private TextBox _TxtFolder;

    internal virtual TextBox TxtFolder
    {
        [DebuggerNonUserCode()]
        get
        {
            return _TxtFolder;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _TxtFolder = value;
        }
    }

    private Label _Label6;

    internal virtual Label Label6
    {
        [DebuggerNonUserCode()]
        get
        {
            return _Label6;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _Label6 = value;
        }
    }

    private Button _BtnSave;

    internal virtual Button BtnSave
    {
        [DebuggerNonUserCode()]
        get
        {
            return _BtnSave;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            EventHandler eventHandler = BtnSave_Click;
            if (_BtnSave != null)
            {
                _BtnSave.Click -= eventHandler;
            }

            _BtnSave = value;
            if (_BtnSave != null)
            {
                _BtnSave.Click += eventHandler;
            }
        }
    }

    private TextBox _TxtFilename;

    internal virtual TextBox TxtFilename
    {
        [DebuggerNonUserCode()]
        get
        {
            return _TxtFilename;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _TxtFilename = value;
        }
    }

    private Label _Label4;

    internal virtual Label Label4
    {
        [DebuggerNonUserCode()]
        get
        {
            return _Label4;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _Label4 = value;
        }
    }

    private Button _BtnExit;

    internal virtual Button BtnExit
    {
        [DebuggerNonUserCode()]
        get
        {
            return _BtnExit;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            EventHandler eventHandler = BtnExit_Click;
            if (_BtnExit != null)
            {
                _BtnExit.Click -= eventHandler;
            }

            _BtnExit = value;
            if (_BtnExit != null)
            {
                _BtnExit.Click += eventHandler;
            }
        }
    }

    private PictureBox _PictureBox3;

    internal virtual PictureBox PictureBox3
    {
        [DebuggerNonUserCode()]
        get
        {
            return _PictureBox3;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _PictureBox3 = value;
        }
    }

    private PictureBox _PictureBoxShow;

    internal virtual PictureBox PictureBoxShow
    {
        [DebuggerNonUserCode()]
        get
        {
            return _PictureBoxShow;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _PictureBoxShow = value;
        }
    }

    private FolderBrowserDialog _FolderBrowserDialog;

    internal virtual FolderBrowserDialog FolderBrowserDialog
    {
        [DebuggerNonUserCode()]
        get
        {
            return _FolderBrowserDialog;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _FolderBrowserDialog = value;
        }
    }

    private ToolTip _ToolTip;

    internal virtual ToolTip ToolTip
    {
        [DebuggerNonUserCode()]
        get
        {
            return _ToolTip;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [DebuggerNonUserCode()]
        set
        {
            _ToolTip = value;
        }
    }
}
}
