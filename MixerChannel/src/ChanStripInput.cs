/*
 * Implements one mixer channel strip as a WinForms user control: a draggable fader knob in a tray
 * with a dB readout, a fifteen-segment level meter, eight output-select toggles, mute and polarity
 * toggles, processing buttons, a name box and a group list. Clicks and drags update private state
 * (SliderValue, Muted, Polarity, OutState) and raise events that carry ChanIndex, so a host
 * holding many strips can tell which strip fired. The host pushes state back through the set_*
 * methods, which change the same fields and images without raising the click events; only group
 * selection reports back, through GroupChanged. Several set_* methods ignore one of their
 * arguments (set_SetMeter reads Value and not Level, set_SetMute reads newval and not Value), so
 * check each one before calling it. On and off images are copied from template picture boxes
 * placed beyond the control's 50-pixel width.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace MixerChannel
{
    /// <summary>
    /// The layout is fixed at 50 by 368 pixels in InitializeComponent, and every child is placed at
    /// an absolute position, so resizing the control does not move or scale any of them.
    /// </summary>
    public class ChanStripInput : UserControl
    {
        // ======== 事件定义 ========
        public delegate void ChanSelChangedEventHandler(int Index, int ChanNum, bool State);
        /// <summary>
        /// The single-argument click delegates carry only ChanIndex, so the host has to map that
        /// index back to its own channel.
        /// </summary>
        public delegate void CompClickEventHandler(int Index);
        public delegate void DelayClickEventHandler(int Index);
        public delegate void EQClickEventHandler(int Index);
        public delegate void FBXClickEventHandler(int Index);
        /// <summary>
        /// val is Cmb1.SelectedIndex; once Load or ClearGroups has run, 0 is the "NONE" entry and
        /// the groups the host added follow from 1.
        /// </summary>
        public delegate void GroupChangedEventHandler(int Index, int val);
        public delegate void MixClickEventHandler(int Index);
        /// <summary>
        /// val is the mute state after the toggle: 1 means muted and 0 means on.
        /// </summary>
        public delegate void MuteClickEventHandler(int Index, int val);
        /// <summary>
        /// Value is the text box contents at the moment Enter is pressed, which can be empty.
        /// </summary>
        public delegate void NameChangedEventHandler(int Index, string Value);
        /// <summary>
        /// val is the polarity after the toggle: 0 shows the plus image and 1 the minus image.
        /// </summary>
        public delegate void PolarityClickEventHandler(int Index, int val);
        /// <summary>
        /// Value is SliderValue after a drag step, in minimum..maximum of the current scale.
        /// </summary>
        public delegate void valuechangeEventHandler(int Index, int Value);

        // 事件字段
        public event valuechangeEventHandler valuechange { add { valuechangeEvent = (valuechangeEventHandler)Delegate.Combine(valuechangeEvent, value); } remove { valuechangeEvent = (valuechangeEventHandler)Delegate.Remove(valuechangeEvent, value); } }
        /// <summary>
        /// Each event stores its handlers in the matching private delegate field below. The raising
        /// code reads that field directly, so a null field simply means nobody is subscribed and
        /// nothing is raised.
        /// </summary>
        public event MixClickEventHandler MixClick { add { MixClickEvent = (MixClickEventHandler)Delegate.Combine(MixClickEvent, value); } remove { MixClickEvent = (MixClickEventHandler)Delegate.Remove(MixClickEvent, value); } }
        public event DelayClickEventHandler DelayClick { add { DelayClickEvent = (DelayClickEventHandler)Delegate.Combine(DelayClickEvent, value); } remove { DelayClickEvent = (DelayClickEventHandler)Delegate.Remove(DelayClickEvent, value); } }
        public event EQClickEventHandler EQClick { add { EQClickEvent = (EQClickEventHandler)Delegate.Combine(EQClickEvent, value); } remove { EQClickEvent = (EQClickEventHandler)Delegate.Remove(EQClickEvent, value); } }
        public event CompClickEventHandler CompClick { add { CompClickEvent = (CompClickEventHandler)Delegate.Combine(CompClickEvent, value); } remove { CompClickEvent = (CompClickEventHandler)Delegate.Remove(CompClickEvent, value); } }
        public event FBXClickEventHandler FBXClick { add { FBXClickEvent = (FBXClickEventHandler)Delegate.Combine(FBXClickEvent, value); } remove { FBXClickEvent = (FBXClickEventHandler)Delegate.Remove(FBXClickEvent, value); } }
        public event NameChangedEventHandler NameChanged { add { NameChangedEvent = (NameChangedEventHandler)Delegate.Combine(NameChangedEvent, value); } remove { NameChangedEvent = (NameChangedEventHandler)Delegate.Remove(NameChangedEvent, value); } }
        public event ChanSelChangedEventHandler ChanSelChanged { add { ChanSelChangedEvent = (ChanSelChangedEventHandler)Delegate.Combine(ChanSelChangedEvent, value); } remove { ChanSelChangedEvent = (ChanSelChangedEventHandler)Delegate.Remove(ChanSelChangedEvent, value); } }
        public event MuteClickEventHandler MuteClick { add { MuteClickEvent = (MuteClickEventHandler)Delegate.Combine(MuteClickEvent, value); } remove { MuteClickEvent = (MuteClickEventHandler)Delegate.Remove(MuteClickEvent, value); } }
        public event PolarityClickEventHandler PolarityClick { add { PolarityClickEvent = (PolarityClickEventHandler)Delegate.Combine(PolarityClickEvent, value); } remove { PolarityClickEvent = (PolarityClickEventHandler)Delegate.Remove(PolarityClickEvent, value); } }
        public event GroupChangedEventHandler GroupChanged { add { GroupChangedEvent = (GroupChangedEventHandler)Delegate.Combine(GroupChangedEvent, value); } remove { GroupChangedEvent = (GroupChangedEventHandler)Delegate.Remove(GroupChangedEvent, value); } }

        /// <summary>
        /// These fields stay null until a handler is added, and every raise site checks them for
        /// null first.
        /// </summary>
        private valuechangeEventHandler valuechangeEvent;
        private MixClickEventHandler MixClickEvent;
        private DelayClickEventHandler DelayClickEvent;
        private EQClickEventHandler EQClickEvent;
        private CompClickEventHandler CompClickEvent;
        private FBXClickEventHandler FBXClickEvent;
        private NameChangedEventHandler NameChangedEvent;
        private ChanSelChangedEventHandler ChanSelChangedEvent;
        private MuteClickEventHandler MuteClickEvent;
        private PolarityClickEventHandler PolarityClickEvent;
        private GroupChangedEventHandler GroupChangedEvent;

        // ======== 字段 ========
        private bool mouse1;
        private int startingX;
        private int startingY;
        /// <summary>
        /// The vertical grab offset inside the knob, recorded on left mouse-down and used by every
        /// MouseMove step during the same drag.
        /// </summary>
        private int OldY;
        /// <summary>
        /// maximum, minimum and range define the slider scale; range must always equal maximum -
        /// minimum, which set_max and set_min recompute on every change.
        /// </summary>
        private long maximum;
        private long minimum;
        private long range;
        /// <summary>
        /// Indexed by 0-based output number, the same number ChanSelChanged reports and
        /// set_SetChanSel accepts.
        /// </summary>
        private bool[] OutState;
        /// <summary>
        /// 0 for on and 1 for muted; MUTE_Click and set_SetMute keep this field and the MUTE image
        /// in step.
        /// </summary>
        private int Muted;
        /// <summary>
        /// Set only by set_SetChannelName. Text typed into CName does not update it.
        /// </summary>
        private string ChannelName;
        /// <summary>
        /// True for an input strip and false for an output strip; Paint chooses the background and
        /// button colours from it.
        /// </summary>
        private bool InChan;
        /// <summary>
        /// The last slider value, from either a drag or the SetValue indexer.
        /// </summary>
        private int SliderValue;
        /// <summary>
        /// Included in every event this strip raises. It stays 0 until the host calls set_Index, so
        /// strips that have not been given an index all report 0.
        /// </summary>
        private int ChanIndex;
        /// <summary>
        /// 0 for normal and 1 for inverted, changed by Pol_Click and set_SetPolarity.
        /// </summary>
        private int Polarity;

        private System.ComponentModel.IContainer components;
        /// <summary>
        /// The draggable fader handle; its Top, measured against tray, is what the slider value is
        /// computed from.
        /// </summary>
        internal PictureBox Knob;
        /// <summary>
        /// The fader track. Its Top and Height set the limits the knob is clamped to while
        /// dragging.
        /// </summary>
        internal PictureBox tray;
        /// <summary>
        /// Out1..Out8 are the visible output toggles, arranged in a two-column grid from y 164 to
        /// 194.
        /// </summary>
        internal PictureBox Out1;
        internal PictureBox Out2;
        /// <summary>
        /// The outNon and outNoff boxes exist only to hold images; they sit at x 208 and beyond,
        /// outside the control, and their images are copied onto the visible buttons.
        /// </summary>
        internal PictureBox out1on;
        internal PictureBox out1off;
        internal PictureBox out2off;
        internal PictureBox out2on;
        internal Label Label1;
        /// <summary>
        /// The visible mute button. Its image is swapped between the Mutee and ONn templates.
        /// </summary>
        internal PictureBox MUTE;
        internal PictureBox ONn;
        internal PictureBox Mutee;
        internal Label OutLevel;
        internal PictureBox Out3;
        internal PictureBox out4off;
        internal PictureBox out4on;
        internal PictureBox out3off;
        internal PictureBox out3on;
        internal PictureBox out8off;
        internal PictureBox out8on;
        internal PictureBox out7off;
        internal PictureBox out7on;
        internal PictureBox out6off;
        internal PictureBox out6on;
        internal PictureBox out5off;
        internal PictureBox out5on;
        internal PictureBox Out4;
        internal PictureBox Out8;
        internal PictureBox Out7;
        internal PictureBox Out6;
        internal PictureBox Out5;
        /// <summary>
        /// PictureBox1..PictureBox15 are the meter segments, stacked from PictureBox1 at y 290 at
        /// the bottom up to PictureBox15 at y 234 at the top, 4 pixels apart.
        /// </summary>
        internal PictureBox PictureBox1;
        internal PictureBox PictureBox2;
        internal PictureBox PictureBox3;
        internal PictureBox PictureBox4;
        internal PictureBox PictureBox5;
        internal PictureBox PictureBox6;
        internal PictureBox PictureBox7;
        internal PictureBox PictureBox8;
        internal PictureBox PictureBox9;
        internal PictureBox PictureBox10;
        internal PictureBox PictureBox11;
        internal PictureBox PictureBox12;
        internal PictureBox PictureBox13;
        internal PictureBox PictureBox14;
        internal PictureBox PictureBox15;
        internal Label Label2;
        internal Label Label3;
        internal Label Label4;
        internal Label Label5;
        /// <summary>
        /// Editable channel name. Its text reaches the host only through NameChanged when Enter is
        /// pressed.
        /// </summary>
        internal TextBox CName;
        internal Button btnDLY;
        internal Button btnCOMP;
        internal Button btnEQ;
        internal Button btnXOVR;
        internal Button btnMIX;
        internal Button btnFBX;
        /// <summary>
        /// Shows the channel number passed to set_SetCnum; it starts as "1".
        /// </summary>
        internal Label cnum;
        internal Label PolLbl;
        internal PictureBox polplus;
        internal PictureBox polminus;
        internal PictureBox Pol;
        internal PictureBox PictureBox16;
        /// <summary>
        /// The group selector; its SelectedIndex is the group number reported by GroupChanged and
        /// returned by GetGroup.
        /// </summary>
        internal ComboBox Cmb1;

        // ======== 构造函数 ========
        public ChanStripInput()
        {
            // Both handlers are attached before the children exist, but Load fires only when the
            // control is first shown, so it sees any groups the host added between construction
            // and display.
            Load += new EventHandler(ChanStripInput_Load);
            Paint += new PaintEventHandler(ChanStripInput_Paint);
            // The default scale is 0..220, which maps onto -40 to +15 dB in the readout.
            maximum = 220L;
            minimum = 0L;
            range = 220L;
            // OutState has one slot more than the eight output buttons.
            OutState = new bool[9];
            // Builds every child control. The set_* methods touch these children, so they may be
            // called only after the constructor has returned.
            InitializeComponent();
        }

        /// <summary>
        /// Releases the components container, if there is one, and then lets the base class dispose
        /// the child controls held in Controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer-style layout: each image is loaded from the control's embedded resources under
        /// the key "&lt;name&gt;.Image". btnFBX and btnXOVR share the point (2, 68); btnFBX is
        /// added to Controls first, so it sits on top while both are visible, and set_SetInOut
        /// hides it in output mode.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ChanStripInput));
            Knob = new PictureBox();
            tray = new PictureBox();
            Out1 = new PictureBox();
            Out2 = new PictureBox();
            out1on = new PictureBox();
            out1off = new PictureBox();
            out2off = new PictureBox();
            out2on = new PictureBox();
            Label1 = new Label();
            MUTE = new PictureBox();
            ONn = new PictureBox();
            Mutee = new PictureBox();
            OutLevel = new Label();
            btnDLY = new Button();
            btnCOMP = new Button();
            btnEQ = new Button();
            Out3 = new PictureBox();
            Out4 = new PictureBox();
            Out8 = new PictureBox();
            Out7 = new PictureBox();
            Out6 = new PictureBox();
            Out5 = new PictureBox();
            out4off = new PictureBox();
            out4on = new PictureBox();
            out3off = new PictureBox();
            out3on = new PictureBox();
            out8off = new PictureBox();
            out8on = new PictureBox();
            out7off = new PictureBox();
            out7on = new PictureBox();
            out6off = new PictureBox();
            out6on = new PictureBox();
            out5off = new PictureBox();
            out5on = new PictureBox();
            PictureBox1 = new PictureBox();
            PictureBox2 = new PictureBox();
            PictureBox3 = new PictureBox();
            PictureBox4 = new PictureBox();
            PictureBox5 = new PictureBox();
            PictureBox6 = new PictureBox();
            PictureBox7 = new PictureBox();
            PictureBox8 = new PictureBox();
            PictureBox9 = new PictureBox();
            PictureBox10 = new PictureBox();
            PictureBox11 = new PictureBox();
            PictureBox12 = new PictureBox();
            PictureBox13 = new PictureBox();
            PictureBox14 = new PictureBox();
            PictureBox15 = new PictureBox();
            Label2 = new Label();
            Label3 = new Label();
            Label4 = new Label();
            Label5 = new Label();
            CName = new TextBox();
            btnXOVR = new Button();
            btnMIX = new Button();
            btnFBX = new Button();
            cnum = new Label();
            PolLbl = new Label();
            Pol = new PictureBox();
            polplus = new PictureBox();
            polminus = new PictureBox();
            PictureBox16 = new PictureBox();
            Cmb1 = new ComboBox();
            ((System.ComponentModel.ISupportInitialize)Knob).BeginInit();
            ((System.ComponentModel.ISupportInitialize)tray).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out1on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out1off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out2off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out2on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)MUTE).BeginInit();
            ((System.ComponentModel.ISupportInitialize)ONn).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Mutee).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out3).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out4).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out8).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out7).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out6).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Out5).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out4off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out4on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out3off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out3on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out8off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out8on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out7off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out7on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out6off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out6on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out5off).BeginInit();
            ((System.ComponentModel.ISupportInitialize)out5on).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox3).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox4).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox5).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox6).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox7).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox8).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox9).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox10).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox11).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox12).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox13).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox14).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox15).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Pol).BeginInit();
            ((System.ComponentModel.ISupportInitialize)polplus).BeginInit();
            ((System.ComponentModel.ISupportInitialize)polminus).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox16).BeginInit();
            SuspendLayout();
            //
            // Knob
            //
            Knob.Image = (Image)resources.GetObject("Knob.Image");
            Knob.Location = new Point(4, 286);
            Knob.Name = "Knob";
            Knob.Size = new Size(16, 33);
            Knob.SizeMode = PictureBoxSizeMode.AutoSize;
            Knob.TabIndex = 0;
            Knob.TabStop = false;
            Knob.MouseUp += new MouseEventHandler(Knob_MouseUp);
            Knob.Click += new EventHandler(Knob_Click);
            Knob.MouseDown += new MouseEventHandler(Knob_MouseDown);
            Knob.MouseMove += new MouseEventHandler(Knob_MouseMove);
            //
            // tray
            //
            tray.Image = (Image)resources.GetObject("tray.Image");
            tray.Location = new Point(2, 130);
            tray.Name = "tray";
            tray.Size = new Size(20, 188);
            tray.SizeMode = PictureBoxSizeMode.AutoSize;
            tray.TabIndex = 1;
            tray.TabStop = false;
            tray.Click += new EventHandler(tray_Click);
            //
            // Out1
            //
            Out1.Image = (Image)resources.GetObject("Out1.Image");
            Out1.Location = new Point(26, 164);
            Out1.Name = "Out1";
            Out1.Size = new Size(10, 10);
            Out1.SizeMode = PictureBoxSizeMode.AutoSize;
            Out1.TabIndex = 2;
            Out1.TabStop = false;
            Out1.Tag = "1";
            Out1.Click += new EventHandler(Out1_Click);
            //
            // Out2
            //
            Out2.Image = (Image)resources.GetObject("Out2.Image");
            Out2.Location = new Point(36, 164);
            Out2.Name = "Out2";
            Out2.Size = new Size(10, 10);
            Out2.SizeMode = PictureBoxSizeMode.AutoSize;
            Out2.TabIndex = 3;
            Out2.TabStop = false;
            Out2.Tag = "2";
            Out2.Click += new EventHandler(Out2_Click);
            Out2.Click += new EventHandler(Out1_Click);
            //
            // out1on
            //
            out1on.Image = (Image)resources.GetObject("out1on.Image");
            out1on.Location = new Point(208, 184);
            out1on.Name = "out1on";
            out1on.Size = new Size(10, 10);
            out1on.SizeMode = PictureBoxSizeMode.AutoSize;
            out1on.TabIndex = 4;
            out1on.TabStop = false;
            //
            // out1off
            //
            out1off.Image = (Image)resources.GetObject("out1off.Image");
            out1off.Location = new Point(208, 200);
            out1off.Name = "out1off";
            out1off.Size = new Size(10, 10);
            out1off.SizeMode = PictureBoxSizeMode.AutoSize;
            out1off.TabIndex = 5;
            out1off.TabStop = false;
            //
            // out2off
            //
            out2off.Image = (Image)resources.GetObject("out2off.Image");
            out2off.Location = new Point(224, 200);
            out2off.Name = "out2off";
            out2off.Size = new Size(10, 10);
            out2off.SizeMode = PictureBoxSizeMode.AutoSize;
            out2off.TabIndex = 7;
            out2off.TabStop = false;
            //
            // out2on
            //
            out2on.Image = (Image)resources.GetObject("out2on.Image");
            out2on.Location = new Point(224, 184);
            out2on.Name = "out2on";
            out2on.Size = new Size(10, 10);
            out2on.SizeMode = PictureBoxSizeMode.AutoSize;
            out2on.TabIndex = 6;
            out2on.TabStop = false;
            //
            // Label1
            //
            Label1.Font = new Font("Futura Lt BT", 6.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label1.Location = new Point(22, 130);
            Label1.Name = "Label1";
            Label1.Size = new Size(28, 32);
            Label1.TabIndex = 8;
            Label1.Text = "OUT SEL";
            Label1.TextAlign = ContentAlignment.MiddleCenter;
            Label1.Click += new EventHandler(Label1_Click);
            //
            // MUTE
            //
            MUTE.Image = (Image)resources.GetObject("MUTE.Image");
            MUTE.Location = new Point(22, 298);
            MUTE.Name = "MUTE";
            MUTE.Size = new Size(20, 20);
            MUTE.TabIndex = 9;
            MUTE.TabStop = false;
            MUTE.Click += new EventHandler(MUTE_Click);
            //
            // ONn
            //
            ONn.Image = (Image)resources.GetObject("ONn.Image");
            ONn.Location = new Point(216, 236);
            ONn.Name = "ONn";
            ONn.Size = new Size(20, 20);
            ONn.TabIndex = 10;
            ONn.TabStop = false;
            //
            // Mutee
            //
            Mutee.Image = (Image)resources.GetObject("Mutee.Image");
            Mutee.Location = new Point(252, 228);
            Mutee.Name = "Mutee";
            Mutee.Size = new Size(24, 24);
            Mutee.TabIndex = 11;
            Mutee.TabStop = false;
            //
            // OutLevel
            //
            OutLevel.BackColor = Color.Black;
            OutLevel.BorderStyle = BorderStyle.Fixed3D;
            OutLevel.Font = new Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, 0);
            OutLevel.ForeColor = SystemColors.InactiveBorder;
            OutLevel.Location = new Point(2, 110);
            OutLevel.Name = "OutLevel";
            OutLevel.Size = new Size(46, 16);
            OutLevel.TabIndex = 12;
            OutLevel.Text = "0.0";
            OutLevel.TextAlign = ContentAlignment.MiddleCenter;
            OutLevel.Click += new EventHandler(OutLevel_Click);
            //
            // btnDLY
            //
            btnDLY.BackColor = Color.Teal;
            btnDLY.Location = new Point(2, 48);
            btnDLY.Name = "btnDLY";
            btnDLY.Size = new Size(46, 20);
            btnDLY.TabIndex = 13;
            btnDLY.Text = "DLY";
            btnDLY.UseVisualStyleBackColor = false;
            btnDLY.Click += new EventHandler(btnDLY_Click);
            //
            // btnCOMP
            //
            btnCOMP.BackColor = Color.Teal;
            btnCOMP.Location = new Point(2, 28);
            btnCOMP.Name = "btnCOMP";
            btnCOMP.Size = new Size(46, 20);
            btnCOMP.TabIndex = 14;
            btnCOMP.Text = "COMP";
            btnCOMP.UseVisualStyleBackColor = false;
            btnCOMP.Click += new EventHandler(btnCOMP_Click);
            //
            // btnEQ
            //
            btnEQ.BackColor = Color.Teal;
            btnEQ.Location = new Point(2, 8);
            btnEQ.Name = "btnEQ";
            btnEQ.Size = new Size(46, 20);
            btnEQ.TabIndex = 15;
            btnEQ.Text = "EQ";
            btnEQ.UseVisualStyleBackColor = false;
            btnEQ.Click += new EventHandler(btnEQ_Click);
            //
            // Out3
            //
            Out3.Image = (Image)resources.GetObject("Out3.Image");
            Out3.Location = new Point(26, 174);
            Out3.Name = "Out3";
            Out3.Size = new Size(10, 10);
            Out3.SizeMode = PictureBoxSizeMode.AutoSize;
            Out3.TabIndex = 16;
            Out3.TabStop = false;
            Out3.Tag = "2";
            Out3.Click += new EventHandler(Out1_Click);
            //
            // Out4
            //
            Out4.Image = (Image)resources.GetObject("Out4.Image");
            Out4.Location = new Point(36, 174);
            Out4.Name = "Out4";
            Out4.Size = new Size(10, 10);
            Out4.SizeMode = PictureBoxSizeMode.AutoSize;
            Out4.TabIndex = 17;
            Out4.TabStop = false;
            Out4.Tag = "2";
            Out4.Click += new EventHandler(Out1_Click);
            //
            // Out8
            //
            Out8.Image = (Image)resources.GetObject("Out8.Image");
            Out8.Location = new Point(36, 194);
            Out8.Name = "Out8";
            Out8.Size = new Size(10, 10);
            Out8.SizeMode = PictureBoxSizeMode.AutoSize;
            Out8.TabIndex = 21;
            Out8.TabStop = false;
            Out8.Tag = "2";
            Out8.Click += new EventHandler(Out1_Click);
            //
            // Out7
            //
            Out7.Image = (Image)resources.GetObject("Out7.Image");
            Out7.Location = new Point(26, 194);
            Out7.Name = "Out7";
            Out7.Size = new Size(10, 10);
            Out7.SizeMode = PictureBoxSizeMode.AutoSize;
            Out7.TabIndex = 20;
            Out7.TabStop = false;
            Out7.Tag = "2";
            Out7.Click += new EventHandler(Out1_Click);
            //
            // Out6
            //
            Out6.Image = (Image)resources.GetObject("Out6.Image");
            Out6.Location = new Point(36, 184);
            Out6.Name = "Out6";
            Out6.Size = new Size(10, 10);
            Out6.SizeMode = PictureBoxSizeMode.AutoSize;
            Out6.TabIndex = 19;
            Out6.TabStop = false;
            Out6.Tag = "2";
            Out6.Click += new EventHandler(Out6_Click);
            Out6.Click += new EventHandler(Out1_Click);
            //
            // Out5
            //
            Out5.Image = (Image)resources.GetObject("Out5.Image");
            Out5.Location = new Point(26, 184);
            Out5.Name = "Out5";
            Out5.Size = new Size(10, 10);
            Out5.SizeMode = PictureBoxSizeMode.AutoSize;
            Out5.TabIndex = 18;
            Out5.TabStop = false;
            Out5.Tag = "1";
            Out5.Click += new EventHandler(Out1_Click);
            //
            // out4off
            //
            out4off.Image = (Image)resources.GetObject("out4off.Image");
            out4off.Location = new Point(256, 200);
            out4off.Name = "out4off";
            out4off.Size = new Size(10, 10);
            out4off.SizeMode = PictureBoxSizeMode.AutoSize;
            out4off.TabIndex = 25;
            out4off.TabStop = false;
            //
            // out4on
            //
            out4on.Image = (Image)resources.GetObject("out4on.Image");
            out4on.Location = new Point(256, 184);
            out4on.Name = "out4on";
            out4on.Size = new Size(10, 10);
            out4on.SizeMode = PictureBoxSizeMode.AutoSize;
            out4on.TabIndex = 24;
            out4on.TabStop = false;
            //
            // out3off
            //
            out3off.Image = (Image)resources.GetObject("out3off.Image");
            out3off.Location = new Point(240, 200);
            out3off.Name = "out3off";
            out3off.Size = new Size(10, 10);
            out3off.SizeMode = PictureBoxSizeMode.AutoSize;
            out3off.TabIndex = 23;
            out3off.TabStop = false;
            //
            // out3on
            //
            out3on.Image = (Image)resources.GetObject("out3on.Image");
            out3on.Location = new Point(240, 184);
            out3on.Name = "out3on";
            out3on.Size = new Size(10, 10);
            out3on.SizeMode = PictureBoxSizeMode.AutoSize;
            out3on.TabIndex = 22;
            out3on.TabStop = false;
            //
            // out8off
            //
            out8off.Image = (Image)resources.GetObject("out8off.Image");
            out8off.Location = new Point(320, 200);
            out8off.Name = "out8off";
            out8off.Size = new Size(10, 10);
            out8off.SizeMode = PictureBoxSizeMode.AutoSize;
            out8off.TabIndex = 33;
            out8off.TabStop = false;
            //
            // out8on
            //
            out8on.Image = (Image)resources.GetObject("out8on.Image");
            out8on.Location = new Point(320, 184);
            out8on.Name = "out8on";
            out8on.Size = new Size(10, 10);
            out8on.SizeMode = PictureBoxSizeMode.AutoSize;
            out8on.TabIndex = 32;
            out8on.TabStop = false;
            //
            // out7off
            //
            out7off.Image = (Image)resources.GetObject("out7off.Image");
            out7off.Location = new Point(304, 200);
            out7off.Name = "out7off";
            out7off.Size = new Size(10, 10);
            out7off.SizeMode = PictureBoxSizeMode.AutoSize;
            out7off.TabIndex = 31;
            out7off.TabStop = false;
            //
            // out7on
            //
            out7on.Image = (Image)resources.GetObject("out7on.Image");
            out7on.Location = new Point(304, 184);
            out7on.Name = "out7on";
            out7on.Size = new Size(10, 10);
            out7on.SizeMode = PictureBoxSizeMode.AutoSize;
            out7on.TabIndex = 30;
            out7on.TabStop = false;
            //
            // out6off
            //
            out6off.Image = (Image)resources.GetObject("out6off.Image");
            out6off.Location = new Point(288, 200);
            out6off.Name = "out6off";
            out6off.Size = new Size(10, 10);
            out6off.SizeMode = PictureBoxSizeMode.AutoSize;
            out6off.TabIndex = 29;
            out6off.TabStop = false;
            //
            // out6on
            //
            out6on.Image = (Image)resources.GetObject("out6on.Image");
            out6on.Location = new Point(288, 184);
            out6on.Name = "out6on";
            out6on.Size = new Size(10, 10);
            out6on.SizeMode = PictureBoxSizeMode.AutoSize;
            out6on.TabIndex = 28;
            out6on.TabStop = false;
            //
            // out5off
            //
            out5off.Image = (Image)resources.GetObject("out5off.Image");
            out5off.Location = new Point(272, 200);
            out5off.Name = "out5off";
            out5off.Size = new Size(10, 10);
            out5off.SizeMode = PictureBoxSizeMode.AutoSize;
            out5off.TabIndex = 27;
            out5off.TabStop = false;
            //
            // out5on
            //
            out5on.Image = (Image)resources.GetObject("out5on.Image");
            out5on.Location = new Point(272, 184);
            out5on.Name = "out5on";
            out5on.Size = new Size(10, 10);
            out5on.SizeMode = PictureBoxSizeMode.AutoSize;
            out5on.TabIndex = 26;
            out5on.TabStop = false;
            //
            // PictureBox1
            //
            PictureBox1.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox1.BorderStyle = BorderStyle.FixedSingle;
            PictureBox1.Location = new Point(22, 290);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new Size(8, 4);
            PictureBox1.TabIndex = 34;
            PictureBox1.TabStop = false;
            PictureBox1.Click += new EventHandler(PictureBox1_Click);
            //
            // PictureBox2
            //
            PictureBox2.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox2.BorderStyle = BorderStyle.FixedSingle;
            PictureBox2.Location = new Point(22, 286);
            PictureBox2.Name = "PictureBox2";
            PictureBox2.Size = new Size(8, 4);
            PictureBox2.TabIndex = 35;
            PictureBox2.TabStop = false;
            PictureBox2.Click += new EventHandler(PictureBox2_Click);
            //
            // PictureBox3
            //
            PictureBox3.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox3.BorderStyle = BorderStyle.FixedSingle;
            PictureBox3.Location = new Point(22, 282);
            PictureBox3.Name = "PictureBox3";
            PictureBox3.Size = new Size(8, 4);
            PictureBox3.TabIndex = 36;
            PictureBox3.TabStop = false;
            PictureBox3.Click += new EventHandler(PictureBox3_Click);
            //
            // PictureBox4
            //
            PictureBox4.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox4.BorderStyle = BorderStyle.FixedSingle;
            PictureBox4.Location = new Point(22, 278);
            PictureBox4.Name = "PictureBox4";
            PictureBox4.Size = new Size(8, 4);
            PictureBox4.TabIndex = 37;
            PictureBox4.TabStop = false;
            PictureBox4.Click += new EventHandler(PictureBox4_Click);
            //
            // PictureBox5
            //
            PictureBox5.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox5.BorderStyle = BorderStyle.FixedSingle;
            PictureBox5.Location = new Point(22, 274);
            PictureBox5.Name = "PictureBox5";
            PictureBox5.Size = new Size(8, 4);
            PictureBox5.TabIndex = 38;
            PictureBox5.TabStop = false;
            PictureBox5.Click += new EventHandler(PictureBox5_Click);
            //
            // PictureBox6
            //
            PictureBox6.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox6.BorderStyle = BorderStyle.FixedSingle;
            PictureBox6.Location = new Point(22, 270);
            PictureBox6.Name = "PictureBox6";
            PictureBox6.Size = new Size(8, 4);
            PictureBox6.TabIndex = 39;
            PictureBox6.TabStop = false;
            PictureBox6.Click += new EventHandler(PictureBox6_Click);
            //
            // PictureBox7
            //
            PictureBox7.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox7.BorderStyle = BorderStyle.FixedSingle;
            PictureBox7.Location = new Point(22, 266);
            PictureBox7.Name = "PictureBox7";
            PictureBox7.Size = new Size(8, 4);
            PictureBox7.TabIndex = 40;
            PictureBox7.TabStop = false;
            PictureBox7.Click += new EventHandler(PictureBox7_Click);
            //
            // PictureBox8
            //
            PictureBox8.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox8.BorderStyle = BorderStyle.FixedSingle;
            PictureBox8.Location = new Point(22, 262);
            PictureBox8.Name = "PictureBox8";
            PictureBox8.Size = new Size(8, 4);
            PictureBox8.TabIndex = 41;
            PictureBox8.TabStop = false;
            PictureBox8.Click += new EventHandler(PictureBox8_Click);
            //
            // PictureBox9
            //
            PictureBox9.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox9.BorderStyle = BorderStyle.FixedSingle;
            PictureBox9.Location = new Point(22, 258);
            PictureBox9.Name = "PictureBox9";
            PictureBox9.Size = new Size(8, 4);
            PictureBox9.TabIndex = 42;
            PictureBox9.TabStop = false;
            PictureBox9.Click += new EventHandler(PictureBox9_Click);
            //
            // PictureBox10
            //
            PictureBox10.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox10.BorderStyle = BorderStyle.FixedSingle;
            PictureBox10.Location = new Point(22, 254);
            PictureBox10.Name = "PictureBox10";
            PictureBox10.Size = new Size(8, 4);
            PictureBox10.TabIndex = 43;
            PictureBox10.TabStop = false;
            PictureBox10.Click += new EventHandler(PictureBox10_Click);
            //
            // PictureBox11
            //
            PictureBox11.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox11.BorderStyle = BorderStyle.FixedSingle;
            PictureBox11.Location = new Point(22, 250);
            PictureBox11.Name = "PictureBox11";
            PictureBox11.Size = new Size(8, 4);
            PictureBox11.TabIndex = 44;
            PictureBox11.TabStop = false;
            PictureBox11.Click += new EventHandler(PictureBox11_Click);
            //
            // PictureBox12
            //
            PictureBox12.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox12.BorderStyle = BorderStyle.FixedSingle;
            PictureBox12.Location = new Point(22, 246);
            PictureBox12.Name = "PictureBox12";
            PictureBox12.Size = new Size(8, 4);
            PictureBox12.TabIndex = 45;
            PictureBox12.TabStop = false;
            PictureBox12.Click += new EventHandler(PictureBox12_Click);
            //
            // PictureBox13
            //
            PictureBox13.BackColor = Color.FromArgb(0, 64, 0);
            PictureBox13.BorderStyle = BorderStyle.FixedSingle;
            PictureBox13.Location = new Point(22, 242);
            PictureBox13.Name = "PictureBox13";
            PictureBox13.Size = new Size(8, 4);
            PictureBox13.TabIndex = 46;
            PictureBox13.TabStop = false;
            PictureBox13.Click += new EventHandler(PictureBox13_Click);
            //
            // PictureBox14
            //
            PictureBox14.BackColor = Color.Olive;
            PictureBox14.BorderStyle = BorderStyle.FixedSingle;
            PictureBox14.Location = new Point(22, 238);
            PictureBox14.Name = "PictureBox14";
            PictureBox14.Size = new Size(8, 4);
            PictureBox14.TabIndex = 47;
            PictureBox14.TabStop = false;
            PictureBox14.Click += new EventHandler(PictureBox14_Click);
            //
            // PictureBox15
            //
            PictureBox15.BackColor = Color.Maroon;
            PictureBox15.BorderStyle = BorderStyle.FixedSingle;
            PictureBox15.Location = new Point(22, 234);
            PictureBox15.Name = "PictureBox15";
            PictureBox15.Size = new Size(8, 4);
            PictureBox15.TabIndex = 48;
            PictureBox15.TabStop = false;
            PictureBox15.Click += new EventHandler(PictureBox15_Click);
            //
            // Label2
            //
            Label2.Font = new Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label2.Location = new Point(32, 230);
            Label2.Name = "Label2";
            Label2.Size = new Size(16, 12);
            Label2.TabIndex = 55;
            Label2.Text = "OL";
            Label2.Click += new EventHandler(Label2_Click);
            //
            // Label3
            //
            Label3.Font = new Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label3.Location = new Point(32, 246);
            Label3.Name = "Label3";
            Label3.Size = new Size(16, 12);
            Label3.TabIndex = 56;
            Label3.Text = "0";
            Label3.Click += new EventHandler(Label3_Click);
            //
            // Label4
            //
            Label4.Font = new Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label4.Location = new Point(30, 264);
            Label4.Name = "Label4";
            Label4.Size = new Size(18, 12);
            Label4.TabIndex = 57;
            Label4.Text = "-20";
            Label4.Click += new EventHandler(Label4_Click);
            //
            // Label5
            //
            Label5.Font = new Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label5.Location = new Point(30, 286);
            Label5.Name = "Label5";
            Label5.Size = new Size(17, 12);
            Label5.TabIndex = 58;
            Label5.Text = "-40";
            Label5.Click += new EventHandler(Label5_Click);
            //
            // CName
            //
            CName.Font = new Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            CName.Location = new Point(0, 318);
            CName.Name = "CName";
            CName.Size = new Size(50, 18);
            CName.TabIndex = 59;
            CName.Text = "Name";
            CName.TextAlign = HorizontalAlignment.Center;
            CName.TextChanged += new EventHandler(CName_TextChanged);
            CName.KeyPress += new KeyPressEventHandler(CName_KeyPress);
            //
            // btnXOVR
            //
            btnXOVR.BackColor = Color.Teal;
            btnXOVR.Location = new Point(2, 68);
            btnXOVR.Name = "btnXOVR";
            btnXOVR.Size = new Size(46, 20);
            btnXOVR.TabIndex = 60;
            btnXOVR.Text = "XOVR";
            btnXOVR.UseVisualStyleBackColor = false;
            btnXOVR.Click += new EventHandler(btnXOVR_Click);
            //
            // btnMIX
            //
            btnMIX.BackColor = Color.Teal;
            btnMIX.Location = new Point(2, 88);
            btnMIX.Name = "btnMIX";
            btnMIX.Size = new Size(46, 20);
            btnMIX.TabIndex = 61;
            btnMIX.Text = "MIX";
            btnMIX.UseVisualStyleBackColor = false;
            btnMIX.Visible = false;
            btnMIX.Click += new EventHandler(btnMIX_Click);
            //
            // btnFBX
            //
            btnFBX.BackColor = Color.Teal;
            btnFBX.Location = new Point(2, 68);
            btnFBX.Name = "btnFBX";
            btnFBX.Size = new Size(46, 20);
            btnFBX.TabIndex = 62;
            btnFBX.Text = "FBX";
            btnFBX.UseVisualStyleBackColor = false;
            btnFBX.Click += new EventHandler(btnFBX_Click);
            //
            // cnum
            //
            cnum.Font = new Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point, 0);
            cnum.Location = new Point(2, 356);
            cnum.Name = "cnum";
            cnum.Size = new Size(48, 12);
            cnum.TabIndex = 63;
            cnum.Text = "1";
            cnum.TextAlign = ContentAlignment.MiddleCenter;
            //
            // PolLbl
            //
            PolLbl.Font = new Font("Microsoft Sans Serif", 6F, FontStyle.Regular, GraphicsUnit.Point, 0);
            PolLbl.Location = new Point(26, 206);
            PolLbl.Name = "PolLbl";
            PolLbl.Size = new Size(20, 8);
            PolLbl.TabIndex = 64;
            PolLbl.Text = "POL";
            PolLbl.TextAlign = ContentAlignment.MiddleCenter;
            //
            // Pol
            //
            Pol.Image = (Image)resources.GetObject("Pol.Image");
            Pol.Location = new Point(28, 214);
            Pol.Name = "Pol";
            Pol.Size = new Size(16, 12);
            Pol.SizeMode = PictureBoxSizeMode.AutoSize;
            Pol.TabIndex = 65;
            Pol.TabStop = false;
            Pol.Click += new EventHandler(Pol_Click);
            //
            // polplus
            //
            polplus.Image = (Image)resources.GetObject("polplus.Image");
            polplus.Location = new Point(144, 260);
            polplus.Name = "polplus";
            polplus.Size = new Size(16, 12);
            polplus.SizeMode = PictureBoxSizeMode.AutoSize;
            polplus.TabIndex = 66;
            polplus.TabStop = false;
            //
            // polminus
            //
            polminus.Image = (Image)resources.GetObject("polminus.Image");
            polminus.Location = new Point(160, 234);
            polminus.Name = "polminus";
            polminus.Size = new Size(16, 12);
            polminus.SizeMode = PictureBoxSizeMode.AutoSize;
            polminus.TabIndex = 67;
            polminus.TabStop = false;
            //
            // PictureBox16
            //
            PictureBox16.Location = new Point(148, 128);
            PictureBox16.Name = "PictureBox16";
            PictureBox16.Size = new Size(16, 20);
            PictureBox16.TabIndex = 68;
            PictureBox16.TabStop = false;
            //
            // Cmb1
            //
            Cmb1.Font = new Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Cmb1.Location = new Point(0, 336);
            Cmb1.Name = "Cmb1";
            Cmb1.Size = new Size(50, 20);
            Cmb1.TabIndex = 69;
            Cmb1.Text = "Group1";
            Cmb1.SelectedIndexChanged += new EventHandler(Cmb1_SelectedIndexChanged);
            //
            // ChanStripInput
            //
            BackColor = Color.Gray;
            Controls.Add(Cmb1);
            Controls.Add(PictureBox16);
            Controls.Add(polminus);
            Controls.Add(polplus);
            Controls.Add(Pol);
            Controls.Add(PolLbl);
            Controls.Add(cnum);
            Controls.Add(btnFBX);
            Controls.Add(btnMIX);
            Controls.Add(btnXOVR);
            Controls.Add(CName);
            Controls.Add(Label5);
            Controls.Add(Label4);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(PictureBox15);
            Controls.Add(PictureBox14);
            Controls.Add(PictureBox13);
            Controls.Add(PictureBox12);
            Controls.Add(PictureBox11);
            Controls.Add(PictureBox10);
            Controls.Add(PictureBox9);
            Controls.Add(PictureBox8);
            Controls.Add(PictureBox7);
            Controls.Add(PictureBox6);
            Controls.Add(PictureBox5);
            Controls.Add(PictureBox4);
            Controls.Add(PictureBox3);
            Controls.Add(PictureBox2);
            Controls.Add(PictureBox1);
            Controls.Add(out8off);
            Controls.Add(out8on);
            Controls.Add(out7off);
            Controls.Add(out7on);
            Controls.Add(out6off);
            Controls.Add(out6on);
            Controls.Add(out5off);
            Controls.Add(out5on);
            Controls.Add(out4off);
            Controls.Add(out4on);
            Controls.Add(out3off);
            Controls.Add(out3on);
            Controls.Add(Out8);
            Controls.Add(Out7);
            Controls.Add(Out6);
            Controls.Add(Out5);
            Controls.Add(Out4);
            Controls.Add(Out3);
            Controls.Add(btnEQ);
            Controls.Add(btnCOMP);
            Controls.Add(btnDLY);
            Controls.Add(OutLevel);
            Controls.Add(Mutee);
            Controls.Add(ONn);
            Controls.Add(MUTE);
            Controls.Add(Label1);
            Controls.Add(out2off);
            Controls.Add(out2on);
            Controls.Add(out1off);
            Controls.Add(out1on);
            Controls.Add(Out2);
            Controls.Add(Out1);
            Controls.Add(Knob);
            Controls.Add(tray);
            Name = "ChanStripInput";
            Size = new Size(50, 368);
            ((System.ComponentModel.ISupportInitialize)Knob).EndInit();
            ((System.ComponentModel.ISupportInitialize)tray).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out1).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out2).EndInit();
            ((System.ComponentModel.ISupportInitialize)out1on).EndInit();
            ((System.ComponentModel.ISupportInitialize)out1off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out2off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out2on).EndInit();
            ((System.ComponentModel.ISupportInitialize)MUTE).EndInit();
            ((System.ComponentModel.ISupportInitialize)ONn).EndInit();
            ((System.ComponentModel.ISupportInitialize)Mutee).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out3).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out4).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out8).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out7).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out6).EndInit();
            ((System.ComponentModel.ISupportInitialize)Out5).EndInit();
            ((System.ComponentModel.ISupportInitialize)out4off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out4on).EndInit();
            ((System.ComponentModel.ISupportInitialize)out3off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out3on).EndInit();
            ((System.ComponentModel.ISupportInitialize)out8off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out8on).EndInit();
            ((System.ComponentModel.ISupportInitialize)out7off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out7on).EndInit();
            ((System.ComponentModel.ISupportInitialize)out6off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out6on).EndInit();
            ((System.ComponentModel.ISupportInitialize)out5off).EndInit();
            ((System.ComponentModel.ISupportInitialize)out5on).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox3).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox4).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox5).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox6).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox7).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox8).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox9).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox10).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox11).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox12).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox13).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox14).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox15).EndInit();
            ((System.ComponentModel.ISupportInitialize)Pol).EndInit();
            ((System.ComponentModel.ISupportInitialize)polplus).EndInit();
            ((System.ComponentModel.ISupportInitialize)polminus).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox16).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        // ======== 页面初始化 ========
        private void ChanStripInput_Load(object sender, EventArgs e)
        {
            // Every strip starts as an input strip with normal polarity when it is first shown.
            InChan = true;
            Polarity = 0;
            // The "NONE" entry is inserted at index 0 on Load, ahead of any groups the host
            // added before the control loads, unless ClearGroups put it there. Selecting it fires
            // GroupChanged.
            if (Cmb1.Items.IndexOf("NONE") != 0) Cmb1.Items.Insert(0, "NONE");
            Cmb1.SelectedIndex = 0;
        }

        // ======== 拖动滑块 ========
        private void Knob_MouseMove(object sender, MouseEventArgs e)
        {
            // Dragging only follows the left button, which matches the condition checked in
            // Knob_MouseDown.
            if (e.Button != MouseButtons.Left) return;

            // e.Y is relative to the knob, so it is compared with the grab point OldY saved on
            // mouse-down. The knob's own movement under the cursor keeps that offset stable.
            int newTop = Knob.Top + (e.Y - OldY);
            // Clamps the knob inside the tray so that SliderValue stays between minimum and
            // maximum.
            if (newTop < tray.Top) newTop = tray.Top;
            if (newTop > tray.Top + tray.Height - Knob.Height)
                newTop = tray.Top + tray.Height - Knob.Height;

            // The knob must be moved before SliderValue is computed, because the formula below
            // reads Knob.Top. The divisor 155 equals tray height 188 minus knob height 33 for the
            // resource images; if either image changes size, the top and bottom of the travel no
            // longer map exactly to maximum and minimum.
            Knob.Top = newTop;
            // Maps the knob's distance above the bottom of the tray onto minimum..maximum,
            // treating 155 pixels as the full travel. With the tray at top 130, height 188 and a
            // knob of height 33, the knob ranges over tops 130..285, so top 285 gives 0 and top
            // 130 gives 155/155 * 220 = 220.
            SliderValue = (int)Math.Round((double)(tray.Height - Knob.Top + tray.Top - Knob.Height) / 155.0 * (double)range + (double)minimum);
            // This fires on every mouse-move step with the left button down, even when clamping
            // leaves the value unchanged, and it fires before OutLevel is updated. For example,
            // top 200 gives (188 - 200 + 130 - 33) / 155 * 220 = 120.6, rounded to 121, and the
            // readout then shows -9.75.
            valuechangeEvent?.Invoke(ChanIndex, SliderValue);
            // The readout is a quarter-dB scale offset by -40: slider 0 shows -40.00, 160 shows
            // 0.00 and 220 shows 15.00. The same formula is used in the SetValue setter, so the
            // two must change together.
            OutLevel.Text = Strings.Format((double)SliderValue / 4.0 - 40.0, "0.00");
        }

        /// <summary>
        /// Remembers where inside the knob the left button went down, so MouseMove moves the knob
        /// by the cursor's travel rather than snapping the knob's top to the cursor.
        /// </summary>
        private void Knob_MouseDown(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                mouse1 = true;
                OldY = e.Y;
            }
        }

        private void Knob_MouseUp(object sender, MouseEventArgs e)
        {
        }

        // ======== 设置属性 ========
        [System.Runtime.CompilerServices.IndexerName("SetValue")]
        public object this[int newvalue]
        {
            // The indexer's argument is the new slider value, and the assigned object is not read,
            // so callers write strip[160] = null. Worked on the default scale: (160 - 0) * 155 /
            // 220 = 112.7, plus 33 - 130 - 188 gives -172.3, and negating and rounding gives top
            // 172. The input is not clamped and valuechange is not raised.
            set
            {
                // Places the knob from a slider value by dividing by range, which set_max and
                // set_min keep current. If range is zero,
                // the division by zero yields an infinite or NaN result before the integer
                // conversion.
                Knob.Top = (int)Math.Round(-((double)(((long)newvalue - minimum) * 155L) / (double)range + (double)Knob.Height - (double)tray.Top - (double)tray.Height));
                OutLevel.Text = Strings.Format((double)newvalue / 4.0 - 40.0, "0.00");
                // Stored as given, so GetSliderValue returns the host's value even if it lies
                // outside minimum..maximum.
                SliderValue = newvalue;
            }
        }

        /// <summary>
        /// Only newval 1 mutes; 0 or any other number shows the on image. Value is not read.
        /// </summary>
        public void set_SetMute(int newval, object Value)
        {
            if (newval == 1)
            {
                // Mute images are copied from the hidden Mutee and ONn template boxes. Unlike
                // MUTE_Click, this does not raise MuteClick.
                MUTE.Image = Mutee.Image;
                // Muted is 1 for muted and 0 for on, which is the same encoding MuteClick reports.
                Muted = 1;
            }
            else
            {
                MUTE.Image = ONn.Image;
                Muted = 0;
            }
        }

        public void set_SetKnob(string k, object Value)
        {
        }

        /// <summary>
        /// The scale maps the knob's travel onto minimum..maximum; for example, after set_min(20)
        /// the range is 200, and the top of the tray gives 155 / 155 * 200 + 20 = 220. The readout
        /// still shows value / 4 - 40 whatever the scale. Each setter recomputes range, so the two
        /// can be called in either order.
        /// </summary>
        public void set_max(long newvalue, object Value)
        {
            maximum = newvalue;
            range = maximum - minimum;
        }

        public void set_min(int newvalue, object Value)
        {
            minimum = newvalue;
            range = maximum - minimum;
        }

        // ======== 设置 Meter ========
        public void set_SetMeter(int Level, object Value)
        {
            // Every segment is first reset to its unlit colour, so a lower level turns off the
            // segments a previous call lit. The top three get distinct dim colours to match their
            // lit yellow and red.
            PictureBox1.BackColor = System.Drawing.Color.DarkGreen;
            // Level is never read; only Value selects how many segments light up.
            PictureBox2.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox3.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox4.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox5.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox6.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox7.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox8.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox9.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox10.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox11.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox12.BackColor = System.Drawing.Color.DarkGreen;
            PictureBox13.BackColor = System.Drawing.Color.DarkOliveGreen;
            PictureBox14.BackColor = System.Drawing.Color.DarkOliveGreen;
            PictureBox15.BackColor = System.Drawing.Color.DarkRed;

            // Value is an object, so the comparison goes through the VisualBasic runtime. Boxed
            // numeric or numeric-string inputs compare by value. Each step lights one more segment
            // from the bottom (PictureBox1) upward and stops at the level given. Any value other
            // than 0..14, including 15 or more, lights all fifteen segments.
            if (Operators.ConditionalCompareObjectEqual(Value, 0, false)) return;
            // For example, Value 3 lights PictureBox1..PictureBox3 and returns at the third check;
            // Value 12 reaches PictureBox12, level with the "0" label. Under VisualBasic
            // comparison rules a null Value compares equal to 0 and leaves every segment dark.
            PictureBox1.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 1, false)) return;
            PictureBox2.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 2, false)) return;
            PictureBox3.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 3, false)) return;
            PictureBox4.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 4, false)) return;
            PictureBox5.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 5, false)) return;
            PictureBox6.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 6, false)) return;
            PictureBox7.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 7, false)) return;
            PictureBox8.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 8, false)) return;
            PictureBox9.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 9, false)) return;
            PictureBox10.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 10, false)) return;
            PictureBox11.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 11, false)) return;
            PictureBox12.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 12, false)) return;
            PictureBox13.BackColor = System.Drawing.Color.LawnGreen;
            if (Operators.ConditionalCompareObjectEqual(Value, 13, false)) return;
            PictureBox14.BackColor = System.Drawing.Color.Yellow;
            if (Operators.ConditionalCompareObjectEqual(Value, 14, false)) return;
            PictureBox15.BackColor = System.Drawing.Color.Red;
        }

        /// <summary>
        /// Returns null. The current values are read through GetSliderValue, GetMuteValue,
        /// GetPolarity, GetChannelName and GetGroup instead.
        /// </summary>
        public object get_SetMeter(int Level)
        {
            return null;
        }

        public object get_Index(int Val)
        {
            // The Val argument is ignored; this returns the channel index set by set_Index.
            return ChanIndex;
        }

        /// <summary>
        /// Sets the index carried by every event from this strip; Value is not read.
        /// </summary>
        public void set_Index(int Val, object Value)
        {
            ChanIndex = Val;
        }

        public object get_SetChanSel(int Val, bool State)
        {
            return null;
        }

        public void set_SetChanSel(int Val, bool State, object Value)
        {
            // Val indexes OutState directly, which was allocated with 9 slots. Values 0..8 are
            // accepted here, but only 0..7 have buttons; 8 updates state only, and anything
            // outside 0..8 throws.
            OutState[Val] = State;

            // Mirrors the host's state onto the button without raising ChanSelChanged, so the next
            // click toggles from this state.
            if (Val == 0)
            {
                if (State)
                    Out1.Image = out1on.Image;
                else
                    Out1.Image = out1off.Image;
            }

            if (Val == 1)
            {
                if (State)
                    Out2.Image = out2on.Image;
                else
                    Out2.Image = out2off.Image;
            }

            if (Val == 2)
            {
                if (State)
                    Out3.Image = out3on.Image;
                else
                    Out3.Image = out3off.Image;
            }

            if (Val == 3)
            {
                if (State)
                    Out4.Image = out4on.Image;
                else
                    Out4.Image = out4off.Image;
            }

            if (Val == 4)
            {
                if (State)
                    Out5.Image = out5on.Image;
                else
                    Out5.Image = out5off.Image;
            }

            if (Val == 5)
            {
                if (State)
                    Out6.Image = out6on.Image;
                else
                    Out6.Image = out6off.Image;
            }

            if (Val == 6)
            {
                if (State)
                    Out7.Image = out7on.Image;
                else
                    Out7.Image = out7off.Image;
            }

            if (Val == 7)
            {
                if (State)
                    Out8.Image = out8on.Image;
                else
                    Out8.Image = out8off.Image;
            }
        }

        private void Knob_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Toggles the clicked output, swaps its image and tells the host the new state. The
        /// channel number reported is 0-based.
        /// </summary>
        private void Out1_Click(object sender, EventArgs e)
        {
            // One handler serves all eight output buttons and branches on the control's Name, not
            // its Tag. Renaming a button silently disables its toggle.
            if (Strings.StrComp(((Control)sender).Name, "Out1", CompareMethod.Binary) == 0)
            {
                // The toggle reads OutState rather than the image, so a state set earlier by
                // set_SetChanSel is respected.
                if (!OutState[0])
                {
                    OutState[0] = true;
                    Out1.Image = out1on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 0, true);
                }
                else
                {
                    OutState[0] = false;
                    Out1.Image = out1off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 0, false);
                }
            }
            else if (Strings.StrComp(((Control)sender).Name, "Out2", CompareMethod.Binary) == 0)
            {
                if (!OutState[1])
                {
                    OutState[1] = true;
                    Out2.Image = out2on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 1, true);
                }
                else
                {
                    OutState[1] = false;
                    Out2.Image = out2off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 1, false);
                }
            }
            else if (Strings.StrComp(((Control)sender).Name, "Out3", CompareMethod.Binary) == 0)
            {
                // For example, clicking Out3 while OutState[2] is false sets it to true, shows
                // out3on and reports (ChanIndex, 2, true).
                if (!OutState[2])
                {
                    OutState[2] = true;
                    Out3.Image = out3on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 2, true);
                }
                else
                {
                    OutState[2] = false;
                    Out3.Image = out3off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 2, false);
                }
            }
            else if (Strings.StrComp(((Control)sender).Name, "Out4", CompareMethod.Binary) == 0)
            {
                if (!OutState[3])
                {
                    OutState[3] = true;
                    Out4.Image = out4on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 3, true);
                }
                else
                {
                    OutState[3] = false;
                    Out4.Image = out4off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 3, false);
                }
            }
            else if (Strings.StrComp(((Control)sender).Name, "Out5", CompareMethod.Binary) == 0)
            {
                if (!OutState[4])
                {
                    OutState[4] = true;
                    Out5.Image = out5on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 4, true);
                }
                else
                {
                    OutState[4] = false;
                    Out5.Image = out5off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 4, false);
                }
            }
            else if (Strings.StrComp(((Control)sender).Name, "Out6", CompareMethod.Binary) == 0)
            {
                if (!OutState[5])
                {
                    OutState[5] = true;
                    Out6.Image = out6on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 5, true);
                }
                else
                {
                    OutState[5] = false;
                    Out6.Image = out6off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 5, false);
                }
            }
            else if (Strings.StrComp(((Control)sender).Name, "Out7", CompareMethod.Binary) == 0)
            {
                if (!OutState[6])
                {
                    OutState[6] = true;
                    Out7.Image = out7on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 6, true);
                }
                else
                {
                    OutState[6] = false;
                    Out7.Image = out7off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 6, false);
                }
            }
            else if (Strings.StrComp(((Control)sender).Name, "Out8", CompareMethod.Binary) == 0)
            {
                if (!OutState[7])
                {
                    OutState[7] = true;
                    Out8.Image = out8on.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 7, true);
                }
                else
                {
                    OutState[7] = false;
                    Out8.Image = out8off.Image;
                    ChanSelChangedEvent?.Invoke(ChanIndex, 7, false);
                }
            }
        }

        private void Out2_Click(object sender, EventArgs e)
        {
        }

        private void Out6_Click(object sender, EventArgs e)
        {
        }

        private void Label1_Click(object sender, EventArgs e)
        {
        }

        private void MUTE_Click(object sender, EventArgs e)
        {
            if (Muted == 0)
            {
                MUTE.Image = Mutee.Image;
                Muted = 1;
            }
            else
            {
                MUTE.Image = ONn.Image;
                Muted = 0;
            }
            // The event carries the state after the toggle: starting unmuted, the first click
            // reports 1 and the second reports 0, which is what the example form prints.
            if (MuteClickEvent != null)
                MuteClickEvent.Invoke(ChanIndex, Muted);
        }

        private void ChanStripInput_Paint(object sender, PaintEventArgs e)
        {
            Pen pen = new Pen(Color.Black);
            // Draws onto a new Graphics from CreateGraphics rather than e.Graphics, so the border
            // is not clipped to the invalidated area.
            var g = this.CreateGraphics();
            // The 48 by 352 border stops above cnum, which sits at y 356, so the channel number is
            // drawn outside the frame.
            g.DrawRectangle(pen, new Rectangle(0, 0, 48, 352));

            // Setting BackColor here causes another repaint. The assignments keep the same value
            // after the first pass, so the loop ends.
            if (!InChan)
                this.BackColor = System.Drawing.Color.Gray;
            else
                this.BackColor = System.Drawing.Color.LightSlateGray;

            // The buttons are recoloured to the strip's background so that input and output strips
            // look different. This overrides the Teal set at design time.
            btnMIX.BackColor = this.BackColor;
            btnEQ.BackColor = this.BackColor;
            btnDLY.BackColor = this.BackColor;
            btnFBX.BackColor = this.BackColor;
            btnCOMP.BackColor = this.BackColor;
            btnXOVR.BackColor = this.BackColor;

            // Both the pen and the Graphics from CreateGraphics are created on every paint, so
            // both are released before returning.
            pen.Dispose();
            g.Dispose();
        }

        /// <summary>
        /// After a drag this lies within minimum..maximum; after the SetValue indexer it is
        /// whatever value the host passed.
        /// </summary>
        public int GetSliderValue => SliderValue;

        public int GetMuteValue => Muted;

        /// <summary>
        /// NewName is converted with Conversions.ToString and Value is ignored. Setting CName.Text
        /// does not raise NameChanged, which fires only on Enter.
        /// </summary>
        public void set_SetChannelName(object NewName, string Value)
        {
            ChannelName = Conversions.ToString(NewName);
            CName.Text = Conversions.ToString(NewName);
        }

        /// <summary>
        /// Returns the name last set by the host, not any edit typed into CName.
        /// </summary>
        public string GetChannelName => ChannelName;

        private void OutLevel_Click(object sender, EventArgs e)
        {
        }

        private void CName_TextChanged(object sender, EventArgs e)
        {
        }

        public object get_SetInOut(short InOut)
        {
            return null;
        }

        public void set_SetInOut(short InOut, object Value)
        {
            // Only Value 0 switches the strip to output mode, and the buttons are not restored by
            // any other value. The InOut argument is ignored.
            if (Operators.ConditionalCompareObjectEqual(Value, 0, false))
            {
                // "OUT" mode
                InChan = false;
                btnFBX.Visible = false;
                btnMIX.Visible = true;
                btnXOVR.Visible = true;
                Label1.Text = "IN SEL";
            }
            else
            {
                InChan = true;
            }
        }

        public object get_SetCnum(short cnumber)
        {
            return null;
        }

        /// <summary>
        /// The cnumber argument is not read; only Value is displayed.
        /// </summary>
        public void set_SetCnum(short cnumber, object Value)
        {
            // Conversion.Str puts a leading space before non-negative numbers.
            cnum.Text = Conversion.Str(Value);
        }

        private void tray_Click(object sender, EventArgs e)
        {
        }

        private void Label5_Click(object sender, EventArgs e) { }
        private void Label4_Click(object sender, EventArgs e) { }
        private void Label3_Click(object sender, EventArgs e) { }
        private void Label2_Click(object sender, EventArgs e) { }
        private void PictureBox21_Click(object sender, EventArgs e) { }
        private void PictureBox20_Click(object sender, EventArgs e) { }
        private void PictureBox19_Click(object sender, EventArgs e) { }
        private void PictureBox18_Click(object sender, EventArgs e) { }
        private void PictureBox17_Click(object sender, EventArgs e) { }
        private void PictureBox16_Click(object sender, EventArgs e) { }
        private void PictureBox15_Click(object sender, EventArgs e) { }
        private void PictureBox14_Click(object sender, EventArgs e) { }
        private void PictureBox13_Click(object sender, EventArgs e) { }
        private void PictureBox12_Click(object sender, EventArgs e) { }
        private void PictureBox11_Click(object sender, EventArgs e) { }
        private void PictureBox10_Click(object sender, EventArgs e) { }
        private void PictureBox9_Click(object sender, EventArgs e) { }
        private void PictureBox8_Click(object sender, EventArgs e) { }
        private void PictureBox7_Click(object sender, EventArgs e) { }
        private void PictureBox6_Click(object sender, EventArgs e) { }
        private void PictureBox5_Click(object sender, EventArgs e) { }
        private void PictureBox4_Click(object sender, EventArgs e) { }
        private void PictureBox3_Click(object sender, EventArgs e) { }
        private void PictureBox2_Click(object sender, EventArgs e) { }
        private void PictureBox1_Click(object sender, EventArgs e) { }

        /// <summary>
        /// The processing buttons only forward the click with ChanIndex and keep no state. btnMIX
        /// is visible only after set_SetInOut switches the strip to output mode.
        /// </summary>
        private void btnMIX_Click(object sender, EventArgs e)
        {
            if (MixClickEvent != null)
                MixClickEvent.Invoke(ChanIndex);
        }

        private void btnDLY_Click(object sender, EventArgs e)
        {
            if (DelayClickEvent != null)
                DelayClickEvent.Invoke(ChanIndex);
        }

        private void btnCOMP_Click(object sender, EventArgs e)
        {
            if (CompClickEvent != null)
                CompClickEvent.Invoke(ChanIndex);
        }

        private void btnEQ_Click(object sender, EventArgs e)
        {
            if (EQClickEvent != null)
                EQClickEvent.Invoke(ChanIndex);
        }

        /// <summary>
        /// btnFBX is hidden in output mode, so this fires only on input strips.
        /// </summary>
        private void btnFBX_Click(object sender, EventArgs e)
        {
            if (FBXClickEvent != null)
                FBXClickEvent.Invoke(ChanIndex);
        }

        private void Pol_Click(object sender, EventArgs e)
        {
            if (Polarity == 0)
            {
                // Polarity 1 means inverted and shows the minus image. The template boxes polplus
                // and polminus sit outside the 50-pixel-wide control.
                Pol.Image = polminus.Image;
                Polarity = 1;
            }
            else
            {
                Pol.Image = polplus.Image;
                Polarity = 0;
            }
            // As with mute, the event reports the polarity after the toggle: starting at 0, the
            // first click reports 1.
            if (PolarityClickEvent != null)
                PolarityClickEvent.Invoke(ChanIndex, Polarity);
        }

        public int GetPolarity => Polarity;

        /// <summary>
        /// Any nonzero val selects inverted polarity. Value is not read and PolarityClick is not
        /// raised.
        /// </summary>
        public void set_SetPolarity(int val, object Value)
        {
            if (val == 0)
            {
                Polarity = 0;
                Pol.Image = polplus.Image;
            }
            else
            {
                Polarity = 1;
                Pol.Image = polminus.Image;
            }
        }

        public void set_SetOutChanView(int val, object Value)
        {
            // Only the counts 3, 4 and 6 hide buttons, and nothing here makes hidden buttons
            // visible again. Any other count leaves the current visibility unchanged.
            if (val == 3)
            {
                // Three outputs leave Out1..Out3 visible. Hidden buttons keep their OutState, and
                // set_SetChanSel still updates their images.
                Out4.Visible = false;
                Out5.Visible = false;
                Out6.Visible = false;
                Out7.Visible = false;
                Out8.Visible = false;
            }
            else if (val == 4)
            {
                Out5.Visible = false;
                Out6.Visible = false;
                Out7.Visible = false;
                Out8.Visible = false;
            }
            else if (val == 6)
            {
                Out7.Visible = false;
                Out8.Visible = false;
            }
        }

        private void CName_KeyPress(object sender, KeyPressEventArgs e)
        {
            // The name is reported only when Enter is pressed, not on every keystroke.
            if (e.KeyChar == '\r')
            {
                // Sends whatever CName holds, which may be empty. ChannelName is not changed, so
                // GetChannelName keeps the host's value.
                if (NameChangedEvent != null)
                    NameChangedEvent.Invoke(ChanIndex, CName.Text);
            }
        }

        /// <summary>
        /// This runs for user choices and also for programmatic changes made by Load, set_SetGroup
        /// and ClearGroups, so the host hears about each one. Typing into the combo's text area
        /// does not change SelectedIndex.
        /// </summary>
        private void Cmb1_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (GroupChangedEvent != null)
                GroupChangedEvent.Invoke(ChanIndex, Cmb1.SelectedIndex);
        }

        public object get_AddGroup(string Item)
        {
            return null;
        }

        /// <summary>
        /// Appends the item, so its index is its group number. Groups added before Load are shifted
        /// up by one when "NONE" is inserted at 0: adding "A" and "B" before Load gives NONE 0, A
        /// 1, B 2.
        /// </summary>
        public void set_AddGroup(string Item, object Value)
        {
            Cmb1.Items.Add(Item);
        }

        public object get_SetGroup(int Item)
        {
            return null;
        }

        public void set_SetGroup(int Item, object Value)
        {
            // Item must be a valid index or -1. Out-of-range values throw, and a change raises
            // GroupChanged back to the host.
            Cmb1.SelectedIndex = Item;
        }

        /// <summary>
        /// Assigning any value, even null, clears the list, and the assigned value is not read.
        /// Reading it returns null.
        /// </summary>
        public object ClearGroups
        {
            get { return null; }
            set
            {
                // Removing index 0 count times empties the list regardless of the loop variable.
                // "NONE" is then re-added at index 0 so that group 0 always means no group.
                int count = Cmb1.Items.Count;
                for (int i = count - 1; i >= 0; i--)
                {
                    Cmb1.Items.RemoveAt(0);
                }
                Cmb1.Items.Add("NONE");
                // Setting SelectedIndex raises SelectedIndexChanged, so clearing the groups
                // reports group 0 to the host.
                Cmb1.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// Returns -1 when nothing is selected. The setter does nothing, so groups are chosen with
        /// set_SetGroup.
        /// </summary>
        public int GetGroup
        {
            get { return Cmb1.SelectedIndex; }
            set { }
        }

        private void btnXOVR_Click(object sender, EventArgs e)
        {
            // The XOVR button raises the EQ click event, so the host cannot tell it apart from the
            // EQ button.
            if (EQClickEvent != null)
                EQClickEvent.Invoke(ChanIndex);
        }
    }
}
