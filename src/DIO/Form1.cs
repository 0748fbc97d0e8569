/*
 * Runs a Windows Forms sample that finds a supported analog-input card through the AIOWDM driver,
 * then on each timer tick reads up to 16 A/D channels and shows each reading as signed counts and
 * volts. The constructor maps the designer text boxes into two channel-indexed arrays and calls
 * FindCardsWDM, which fills CardData, CardNum and UseFIFO. Every later port access goes through
 * CardNum plus the relative Offset. The Perform I/O button starts and stops a static 100 ms timer.
 * Its handler takes one of two paths: the FIFO path loads a channel list, runs two counters and
 * drains samples tagged with their channel, while the polled path selects, starts and waits on
 * each channel in turn.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.InteropServices;

using AIOWDMNet;

namespace DIO
{
    public class Form1 : Form
    {
        /// <summary>
        /// Fixed size of both display arrays; A/D channel numbers 0 to 15 index them directly.
        /// </summary>
        public const int numAnalogInputs = 16; // 16 Analog Inputs
        /// <summary>
        /// ChannelCounts and ChannelVolts hold the designer boxes under their channel number,
        /// filled in the constructor, so the update paths write results by index instead of by
        /// control name.
        /// </summary>
        public TextBox[] ChannelCounts = new TextBox[numAnalogInputs];
        public TextBox[] ChannelVolts = new TextBox[numAnalogInputs];

        public uint Channels = 8;

        const uint MAX_CARDS = 10; // Max number of cards.
        /// <summary>
        /// Record of the one card kept by FindCardsWDM; if several supported cards are present, the
        /// last one enumerated overwrites the earlier ones.
        /// </summary>
        public struct TCardData
        {
            public bool IsValid;			// Card was found when enumerating across PCI bus.
            public bool IsSelected;			// Card was selected to be used.
            public UInt32 DeviceID;			// PCI Device ID Code
            public UInt32 Base;				// Base address of the card
        }
        uint Status = 0x00;

        bool RunFlag;                   // Locks out controls if initialization fails.
        // Unlocks controls if initialization is a success.
        public int NumCards = 0;      // Number of cards installed.
        /// <summary>
        /// Serves as the loop counter during enumeration, then is reset to the index of the kept
        /// card; every Rel* port call passes it as the card to address.
        /// </summary>
        public int CardNum = 0;       // Current Card.

        /// <summary>
        /// Added to every register offset below; FindCardsWDM sets it to 0 and
        /// comboBoxPort_SelectedIndexChanged recomputes it.
        /// </summary>
        public uint Offset = 0;       // Board Offset

        /// <summary>
        /// 0 selects the polled path and 1 the FIFO path in TimerEventProcessor; set from the
        /// device ID of the kept card.
        /// </summary>
        public int UseFIFO = 0;
        public TCardData CardData;

        // Shared variable declared.
        public bool TimerEnabled = false; // Fire events by the timer component when it is true.
        public uint[] value = new UInt32[3];
        public int i = 0;
        public uint[] PortOffsets = { 0x00, 0x04, 0x08, 0x0C, 0x10 };

        /// <summary>
        /// Static, so the timer belongs to the type rather than to one form; the constructor adds
        /// its Tick handler and btnExit_Click disposes it.
        /// </summary>
        private static System.Windows.Forms.Timer myTimer = new System.Windows.Forms.Timer();

        public Form1()
        {
            InitializeComponent();

            // Index i must hold the box for channel i, because both update paths index these
            // arrays with a channel number, either decoded from a sample or taken from a loop
            // counter.
            ChannelCounts[0] = textBoxCounts0;
            ChannelCounts[1] = textBoxCounts1;
            ChannelCounts[2] = textBoxCounts2;
            ChannelCounts[3] = textBoxCounts3;
            ChannelCounts[4] = textBoxCounts4;
            ChannelCounts[5] = textBoxCounts5;
            ChannelCounts[6] = textBoxCounts6;
            ChannelCounts[7] = textBoxCounts7;
            ChannelCounts[8] = textBoxCounts8;
            ChannelCounts[9] = textBoxCounts9;
            ChannelCounts[10] = textBoxCounts10;
            ChannelCounts[11] = textBoxCounts11;
            ChannelCounts[12] = textBoxCounts12;
            ChannelCounts[13] = textBoxCounts13;
            ChannelCounts[14] = textBoxCounts14;
            ChannelCounts[15] = textBoxCounts15;

            ChannelVolts[0] = textBoxVolts0;
            ChannelVolts[1] = textBoxVolts1;
            ChannelVolts[2] = textBoxVolts2;
            ChannelVolts[3] = textBoxVolts3;
            ChannelVolts[4] = textBoxVolts4;
            ChannelVolts[5] = textBoxVolts5;
            ChannelVolts[6] = textBoxVolts6;
            ChannelVolts[7] = textBoxVolts7;
            ChannelVolts[8] = textBoxVolts8;
            ChannelVolts[9] = textBoxVolts9;
            ChannelVolts[10] = textBoxVolts10;
            ChannelVolts[11] = textBoxVolts11;
            ChannelVolts[12] = textBoxVolts12;
            ChannelVolts[13] = textBoxVolts13;
            ChannelVolts[14] = textBoxVolts14;
            ChannelVolts[15] = textBoxVolts15;

            // This check only warns; the constructor goes on to enumerate cards whatever the read
            // returns.
            if (AIOWDM.InPortB(0x61) == 0xAA25)
            {
                System.Windows.Forms.MessageBox.Show(" AIOWDM.SYS not detected.\n Please copy AIOWDM.SYS into [Windows]/system32/drivers and re-run this sample.\n Ensure that a board is installed properly.", "Warning");
            }

            textBoxStatus.Text = "This sample demonstrates basic operation of the board.";
            // FindCardsWDM sets RunFlag; when it is false no channel count is selected, and the
            // update paths then treat the selection as 16 channels.
            FindCardsWDM();

            // If the cards was found and initialized properly we can run the demo code
            if (RunFlag)
            {
                comboBoxNumChan.SelectedIndex = 0;
            }

            // The timer is configured here but not started; btnPerformIO_Click enables it.
            myTimer.Tick += new EventHandler(TimerEventProcessor);
            myTimer.Interval = 100;
        }
        /******************************************************************************
        * Form1_Load
        * 
        * this procedure runs when the form is loaded...
        *
        ******************************************************************************/
        private void Form1_Load(object sender, EventArgs e)
        {

        }

        /******************************************************************************
        * FindCardsWDM
        * 
        * Description
        * This function enumerates the cards known to the AIOWDM driver and
        * records the data of a supported card.
        * 
        * returns
        * 
        * NumCards = number of cards reported by the driver
        * 
        * CardData.IsValid = true if a supported card was found
        * 
        * CardData.IsSelected = true if the card was selected for use
        * 
        * CardData.Base = the card base address queried from Windows
        * 
        * CardData.DeviceID; // PCI Device ID Code
        * 
        ******************************************************************************/
        private void FindCardsWDM()
        {
            bool CardFound = false;
            int qCardNum = 0;

            UInt32 qDeviceID, qBase;

            UInt32 qDeviceIDSize = 256;

            // Assume success; each failure branch below clears RunFlag.
            RunFlag = true;

            CardData.IsValid = false;
            CardData.IsSelected = false;
            CardData.DeviceID = 0;
            CardData.Base = 0;

            NumCards = AIOWDM.GetNumCards();
            if (NumCards == 0)
            {
                labelCardName.Text = "No Card Found";
                textBoxStatus.Text = "No cards were found!";
                textBoxStatus.Text += "This may mean the card is not installed. ";
                textBoxStatus.Text += "Check Device Manager for a card and its status";
                textBoxStatus.Text += "You may consider rebooting your system.";
                comboBoxPort.Enabled = false;
                RunFlag = false;
            }
            else
            {
                // CardNum runs from 0 to NumCards-1 and ends equal to NumCards, so it is only fit
                // for port calls after being reset to qCardNum below.
                for (CardNum = 0; CardNum != NumCards; CardNum++)
                {
                    string qBusName;
                    String qComboBoxEntry;

                    // Each card is queried in turn; only the four device IDs in the switch are
                    // kept, and any other card is skipped.
                    Status = AIOWDM.QueryCardInfo(CardNum, out qDeviceID, out qBase, out qDeviceIDSize, out qBusName);

                    switch (qDeviceID)
                    {
                        case 0xECA9:
                        case 0xECAA:
                            labelCardName.Text = "PCI-A12-16";
                            // The base is shown with bit 0 cleared, right-aligned in four hex
                            // digits, e.g. base 0xE001 gives "Port 0: E000";
                            // comboBoxPort_SelectedIndexChanged parses these last four characters
                            // back.
                            qComboBoxEntry = String.Format("Port 0: {0,4:X}", (qBase & 0xfffe));
                            comboBoxPort.Text = qComboBoxEntry;
                            comboBoxPort.Items.Add(qComboBoxEntry);
                            CardData.IsValid = true;
                            CardData.DeviceID = qDeviceID;
                            CardData.Base = qBase;
                            qCardNum = CardNum;
                            Channels = numAnalogInputs;
                            CardFound = true;

                            // Of each ID pair, the first (0xECA9 here, 0xACA8 below) uses the
                            // polled path and the second the FIFO path.
                            UseFIFO = (qDeviceID == 0xECA9) ? 0 : 1;
                            break;

                        case 0xACA8:
                        case 0xACA9:
                            labelCardName.Text = "PCI-AI12-16";
                            qComboBoxEntry = String.Format("Port 0: {0,4:X}", (qBase & 0xfffe));
                            comboBoxPort.Text = qComboBoxEntry;
                            comboBoxPort.Items.Add(qComboBoxEntry);
                            CardData.IsValid = true;
                            CardData.DeviceID = qDeviceID;
                            CardData.Base = qBase;
                            qCardNum = CardNum;
                            Channels = numAnalogInputs;
                            CardFound = true;

                            UseFIFO = (qDeviceID == 0xACA8) ? 0 : 1;
                            break;
                    }
                }

            }

            // Cards exist but none had a supported device ID; this gives the same messages and
            // lockout as the no-card case.
            if ((NumCards != 0) && !CardFound)
            {
                labelCardName.Text = "No Valid Card Found.";
                textBoxStatus.Text = "No valid card was found!";
                textBoxStatus.Text += "This may mean the card is not installed. ";
                textBoxStatus.Text += "Check Device Manager for a card and its status";
                textBoxStatus.Text += "You may consider rebooting your system.";
                comboBoxPort.Enabled = false;
                RunFlag = false;
            }

            if (RunFlag)
            {
                Offset = PortOffsets[0]; // Set beginning of the port 
                CardData.IsSelected = true; // Use this card for Perform I/O button
                // CardNum is set to the index of the supported card kept above. All relative port
                // calls use CardNum.
                CardNum = qCardNum;
            }

        }

        /// <summary>
        /// Builds a counter control byte and writes it to Offset+0x0B: counter number in bits 6-7,
        /// 0x30 always set, mode shifted left by one. Counter 1, mode 2 gives 0x40|0x30|0x04 =
        /// 0x74; counter 2, mode 2 gives 0xB4.
        /// </summary>
        private void CtrMode(uint addr, byte cntr, byte mode)
        {
            AIOWDM.RelOutPortB(CardNum, Offset + 0x08 + 3, (byte)((cntr << 6) | 0x30 | (mode << 1)));
        }
        /// <summary>
        /// Writes a 16-bit count to counter c's register at Offset+0x08+c as two byte writes, low
        /// byte first, so 255 goes out as 0xFF then 0x00. UpdateGUIStateFifo calls it right after
        /// CtrMode for the same counter.
        /// </summary>
        private void CtrLoad(uint addr, int c, int val)
        {
            AIOWDM.RelOutPortB(CardNum, (uint)(Offset + 0x08 + c), (byte)(val & 0xFF));
            AIOWDM.RelOutPortB(CardNum, (uint)(Offset + 0x08 + c), (byte)((val >> 8) & 0xFF));
        }

        /// <summary>
        /// Stopping the timer while an update runs keeps ticks from queuing behind slow hardware
        /// reads; the 100 ms interval restarts only after the update returns.
        /// </summary>
        private void TimerEventProcessor(Object myObject, EventArgs myEventArgs)
        {
            myTimer.Stop();

            if (UseFIFO != 0)
                UpdateGUIStateFifo();
            else
                UpdateGUIStateNoFifo();

            myTimer.Enabled = true;
        }

        /// <summary>
        /// Runs one acquisition through the FIFO. It clears the FIFO, loads the 16-entry channel
        /// list and programs counters 1 and 2. It then enables the counters until CheckFifo sees
        /// status bit 0x04 clear, disables them and drains every queued sample.
        /// </summary>
        private void UpdateGUIStateFifo()
        {
            byte ADChannel;
            // Combo index 0 means 8 channels; any other index, including -1 when nothing is
            // selected, means 16.
            Byte nChans = (byte)(comboBoxNumChan.SelectedIndex == 0 ? 8 : numAnalogInputs);

            ResetFifos(CardData.Base);
            SetFifoChannels(CardData.Base);

            CtrMode(CardData.Base + 0x08, 1, 2);
            CtrLoad(CardData.Base + 0x08, 1, 2);

            CtrMode(CardData.Base + 0x08, 2, 2);
            CtrLoad(CardData.Base + 0x08, 2, 255);

            EnableCounters(CardData.Base);
            CheckFifo(CardData.Base);
            DisableCounters(CardData.Base);

            // Drains while status bit 0x02 of Offset+4 is set; each 16-bit word carries the
            // channel in its top 4 bits and a 12-bit two's-complement reading in the low 12.
            while ((AIOWDM.RelInPortB(CardNum, Offset + 0x04) & 0x02) == 0x02)
            {
                UInt16 result = AIOWDM.RelInPort(CardNum, Offset);
                short signedResult = (short)(result & 0x0FFF);

                // Sign-extends the 12-bit value: 0x800 (2048) becomes -2048, 0xFFF becomes -1, and
                // 0x7FF stays 2047.
                if (signedResult > 2047)
                    signedResult |= unchecked((short)0xF000);

                // result >> 12 is always 0..15, so the array index below stays in range.
                ADChannel = (byte)(result >> 12);

                // Scales counts over a 20 V span: 2047 gives about 9.998 V and -2048 about -10.002
                // V.
                float volts = (float)(20.0 * (signedResult / 4095.0));

                // Samples for channels beyond the selected count blank their boxes instead of
                // showing a value.
                if (ADChannel >= nChans)
                {
                    ChannelVolts[ADChannel].Text = "";
                    ChannelCounts[ADChannel].Text = "";
                }
                else
                {
                    ChannelVolts[ADChannel].Text = Convert.ToString(volts);
                    ChannelCounts[ADChannel].Text = Convert.ToString(signedResult);
                }
            }
        }

        /// <summary>
        /// Reads channels one at a time without the FIFO. For each enabled channel it selects it,
        /// waits briefly, starts a conversion, polls for end of conversion and then reads the
        /// result.
        /// </summary>
        private void UpdateGUIStateNoFifo()
        {
            DisableCounters(CardData.Base);

            byte ADChannel;
            Byte nChans = (byte)(comboBoxNumChan.SelectedIndex == 0 ? 8 : numAnalogInputs);

            for (ADChannel = 0; ADChannel < numAnalogInputs; ADChannel++)
            {
                if (ADChannel >= nChans)
                {
                    ChannelVolts[ADChannel].Text = "";
                    ChannelCounts[ADChannel].Text = "";
                    continue;
                }

                SetChannel(CardData.Base, ADChannel);

                // Busy-waits on the UI thread until Environment.TickCount has advanced by at least
                // 2 after the channel is selected.
                int ticks = Environment.TickCount;
                do
                {
                }
                while ((ticks + 2) > Environment.TickCount);

                StartConversion(CardData.Base);

                // A timeout appends to the status box and leaves that channel's previous text
                // unchanged.
                if (WaitForEOC(CardData.Base) == 0)
                {
                    textBoxStatus.Text += "A/D Timed Out";
                    continue;
                }

                // Shifting left 4 into an Int16 drops the top 4 bits, and the arithmetic shift
                // right sign-extends bit 11: raw 0x0800 becomes 0x8000 = -32768, then -2048, while
                // raw 0x07FF ends as 2047.
                Int16 result = (Int16)((Int16)(RetrieveADConversion(CardData.Base) << 4) >> 4);
                float volts = (float)(result * 20.0 / 4095.0);
                ChannelVolts[ADChannel].Text = Convert.ToString(volts);
                ChannelCounts[ADChannel].Text = Convert.ToString(result);
            }
        }

        /// <summary>
        /// Puts the channel number in bits 4-7 of the 16-bit write to Offset+2; channel 5 writes
        /// 0x0050.
        /// </summary>
        private void SetChannel(UInt32 BASE, byte channel)
        {
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, (ushort)(channel << 4));
        }

        /// <summary>
        /// Writes a zero byte to Offset; UpdateGUIStateNoFifo does this right after selecting a
        /// channel and before WaitForEOC.
        /// </summary>
        private void StartConversion(UInt32 BASE)
        {
            AIOWDM.RelOutPortB(CardNum, Offset, 0); // thunk (8bit)
        }

        /// <summary>
        /// Polls status bit 0x80 at Offset+4 up to 65535 times. It returns the count left when the
        /// bit was seen (1 to 65535) or 0 if it never appeared; the limit is a poll count, not a
        /// time.
        /// </summary>
        private UInt16 WaitForEOC(UInt32 BASE)
        {
            UInt16 TimeOut = 0xFFFF;
            // check if data is ready
            do
            {
                if ((AIOWDM.RelInPortB(CardNum, Offset + 0x04) & 0x80) != 0)
                {
                    break;
                }
            }
            while (--TimeOut != 0);
            return TimeOut;
        }

        /// <summary>
        /// Reads the raw 16-bit word at Offset masked to 12 bits; the caller strips the upper
        /// nibble and sign-extends.
        /// </summary>
        private Int16 RetrieveADConversion(UInt32 BASE)
        {
            return (short)AIOWDM.RelInPort(CardNum, Offset & 0xFFF);
        }

        /// <summary>
        /// Spins with no limit until status bit 0x04 at Offset+4 clears; the FIFO path waits here
        /// while the counters are enabled.
        /// </summary>
        private void CheckFifo(UInt32 BASE)
        {
            do
            {
            }
            while ((AIOWDM.RelInPortB(CardNum, Offset + 0x04) & 0x04) == 0x04);
        }

        /// <summary>
        /// Writes 0x48 to Offset+4, then performs 1024 byte reads of Offset and one read of
        /// Offset+6, discarding everything they return.
        /// </summary>
        private void ResetFifos(UInt32 BASE)
        {
            AIOWDM.RelOutPortB(CardNum, Offset + 0x04, (byte)(0x40 | 0x8));

            for (int i = 0; i != (1 << 10); i++)
                AIOWDM.RelInPortB(CardNum, Offset);

            AIOWDM.RelInPortB(CardNum, Offset + 0x06);
        }

        /// <summary>
        /// Loads a 16-entry list in which each word carries its entry index in the top nibble and
        /// the channel number in bits 4-7, e.g. entry 10 writes 0xA000 + 0xA0 = 0xA0A0. The closing
        /// read of Offset+2 is discarded.
        /// </summary>
        private void SetFifoChannels(UInt32 BASE)
        {
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x0000 + (0 << 4)); 	// Write Register Channel 0 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x1000 + (1 << 4));	// Write Register Channel 1 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x2000 + (2 << 4));	// Write Register Channel 2 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x3000 + (3 << 4));	// Write Register Channel 3 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x4000 + (4 << 4));	// Write Register Channel 4 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x5000 + (5 << 4));	// Write Register Channel 5 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x6000 + (6 << 4));	// Write Register Channel 6 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x7000 + (7 << 4));	// Write Register Channel 7 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x8000 + (8 << 4));	// Write Register Channel 8 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0x9000 + (9 << 4));	// Write Register Channel 9 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0xA000 + (10 << 4));	// Write Register Channel 10
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0xB000 + (11 << 4));	// Write Register Channel 11
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0xC000 + (12 << 4));	// Write Register Channel 12
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0xD000 + (13 << 4));	// Write Register Channel 13 
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0xE000 + (14 << 4));	// Write Register Channel 14  
            AIOWDM.RelOutPort(CardNum, Offset + 0x02, 0xF000 + (15 << 4));	// Write Register Channel 15  
            AIOWDM.RelInPort(CardNum, Offset + 0x02);
        }

        /// <summary>
        /// Writing 0x01 to Offset+4 replaces the 0x48 that ResetFifos wrote there; DisableCounters
        /// writes 0x00 to the same register.
        /// </summary>
        private void EnableCounters(UInt32 BASE)
        {
            AIOWDM.RelOutPortB(CardNum, Offset + 0x04, 0x01);
        }

        private void DisableCounters(UInt32 BASE)
        {
            AIOWDM.RelOutPortB(CardNum, Offset + 0x04, 0x00);
        }



        // Port combo event is handled OK
        private void comboBoxPort_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Parses the last four characters of the entry as hex and subtracts the kept card's
            // masked base; when the entry shows that same base, Offset becomes 0.
            String selectedPort = comboBoxPort.Items[comboBoxPort.SelectedIndex].ToString();
            string portOffset = selectedPort.Substring(selectedPort.Length - 4);
            Offset = (uint)Convert.ToInt32(portOffset, 16) - (CardData.Base & 0xfffe);
            // Write program output message to the console
            textBoxStatus.Text += "\r\n New Port Selected: ";
            textBoxStatus.Text += selectedPort;
        }

        // Timer and I/O functions are handled inside perform I/O button
        private void btnPerformIO_Click(object sender, EventArgs e)
        {
            // TimerEnabled mirrors whether the timer runs and decides which way the button
            // toggles.
            if (TimerEnabled)
            {
                TimerEnabled = false;
                myTimer.Stop();
                btnPerformIO.Text = "Perform I/O";
            }
            else
            {
                // Start event processing...
                TimerEnabled = true;
                myTimer.Enabled = true;
                btnPerformIO.Text = "Stop I/O";
            }
        }

        // Event handling is OK for exit button
        private void btnExit_Click(object sender, EventArgs e)
        {
            // The timer is stopped and disposed before Close, so no further tick reaches the
            // update code while the form closes.
            myTimer.Stop();
            myTimer.Enabled = false;
            myTimer.Dispose();
            Close(); // Exit application
        }

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Disposes designer components when disposing is true; the static timer is not part of
        /// components and is released only in btnExit_Click.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.labelCardName = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.comboBoxPort = new System.Windows.Forms.ComboBox();
            this.label5 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.textBoxCounts0 = new System.Windows.Forms.TextBox();
            this.textBoxVolts0 = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.textBoxStatus = new System.Windows.Forms.TextBox();
            this.btnPerformIO = new System.Windows.Forms.Button();
            this.btnExit = new System.Windows.Forms.Button();
            this.label3 = new System.Windows.Forms.Label();
            this.comboBoxNumChan = new System.Windows.Forms.ComboBox();
            this.textBoxCounts1 = new System.Windows.Forms.TextBox();
            this.textBoxVolts1 = new System.Windows.Forms.TextBox();
            this.textBoxVolts3 = new System.Windows.Forms.TextBox();
            this.textBoxCounts3 = new System.Windows.Forms.TextBox();
            this.textBoxVolts2 = new System.Windows.Forms.TextBox();
            this.textBoxCounts2 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.label13 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.label15 = new System.Windows.Forms.Label();
            this.textBoxVolts7 = new System.Windows.Forms.TextBox();
            this.textBoxCounts7 = new System.Windows.Forms.TextBox();
            this.textBoxVolts6 = new System.Windows.Forms.TextBox();
            this.textBoxCounts6 = new System.Windows.Forms.TextBox();
            this.textBoxVolts5 = new System.Windows.Forms.TextBox();
            this.textBoxCounts5 = new System.Windows.Forms.TextBox();
            this.textBoxVolts4 = new System.Windows.Forms.TextBox();
            this.textBoxCounts4 = new System.Windows.Forms.TextBox();
            this.label16 = new System.Windows.Forms.Label();
            this.label17 = new System.Windows.Forms.Label();
            this.label18 = new System.Windows.Forms.Label();
            this.label19 = new System.Windows.Forms.Label();
            this.label20 = new System.Windows.Forms.Label();
            this.label21 = new System.Windows.Forms.Label();
            this.textBoxVolts11 = new System.Windows.Forms.TextBox();
            this.textBoxCounts11 = new System.Windows.Forms.TextBox();
            this.textBoxVolts10 = new System.Windows.Forms.TextBox();
            this.textBoxCounts10 = new System.Windows.Forms.TextBox();
            this.textBoxVolts9 = new System.Windows.Forms.TextBox();
            this.textBoxCounts9 = new System.Windows.Forms.TextBox();
            this.textBoxVolts8 = new System.Windows.Forms.TextBox();
            this.textBoxCounts8 = new System.Windows.Forms.TextBox();
            this.label22 = new System.Windows.Forms.Label();
            this.label23 = new System.Windows.Forms.Label();
            this.label24 = new System.Windows.Forms.Label();
            this.label25 = new System.Windows.Forms.Label();
            this.label26 = new System.Windows.Forms.Label();
            this.label27 = new System.Windows.Forms.Label();
            this.textBoxVolts15 = new System.Windows.Forms.TextBox();
            this.textBoxCounts15 = new System.Windows.Forms.TextBox();
            this.textBoxVolts14 = new System.Windows.Forms.TextBox();
            this.textBoxCounts14 = new System.Windows.Forms.TextBox();
            this.textBoxVolts13 = new System.Windows.Forms.TextBox();
            this.textBoxCounts13 = new System.Windows.Forms.TextBox();
            this.textBoxVolts12 = new System.Windows.Forms.TextBox();
            this.textBoxCounts12 = new System.Windows.Forms.TextBox();
            this.label28 = new System.Windows.Forms.Label();
            this.label29 = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(137, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(189, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "WIndows PCI-A12-16 Sample Program";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(13, 30);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(63, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "Card Name:";
            // 
            // labelCardName
            // 
            this.labelCardName.AutoSize = true;
            this.labelCardName.Location = new System.Drawing.Point(81, 30);
            this.labelCardName.Name = "labelCardName";
            this.labelCardName.Size = new System.Drawing.Size(28, 13);
            this.labelCardName.TabIndex = 2;
            this.labelCardName.Text = "card";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(60, 58);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(105, 13);
            this.label4.TabIndex = 3;
            this.label4.Text = "Select a card to use:";
            // 
            // comboBoxPort
            // 
            this.comboBoxPort.FormattingEnabled = true;
            this.comboBoxPort.Location = new System.Drawing.Point(165, 54);
            this.comboBoxPort.Name = "comboBoxPort";
            this.comboBoxPort.Size = new System.Drawing.Size(223, 21);
            this.comboBoxPort.TabIndex = 4;
            this.comboBoxPort.SelectedIndexChanged += new System.EventHandler(this.comboBoxPort_SelectedIndexChanged);
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(38, 126);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(40, 13);
            this.label5.TabIndex = 5;
            this.label5.Text = "Counts";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(84, 126);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(30, 13);
            this.label6.TabIndex = 6;
            this.label6.Text = "Volts";
            // 
            // textBoxCounts0
            // 
            this.textBoxCounts0.Location = new System.Drawing.Point(40, 147);
            this.textBoxCounts0.Name = "textBoxCounts0";
            this.textBoxCounts0.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts0.TabIndex = 8;
            // 
            // textBoxVolts0
            // 
            this.textBoxVolts0.Location = new System.Drawing.Point(83, 147);
            this.textBoxVolts0.Name = "textBoxVolts0";
            this.textBoxVolts0.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts0.TabIndex = 9;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(16, 261);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(40, 13);
            this.label8.TabIndex = 11;
            this.label8.Text = "Status:";
            // 
            // textBoxStatus
            // 
            this.textBoxStatus.Location = new System.Drawing.Point(19, 281);
            this.textBoxStatus.Multiline = true;
            this.textBoxStatus.Name = "textBoxStatus";
            this.textBoxStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textBoxStatus.Size = new System.Drawing.Size(436, 88);
            this.textBoxStatus.TabIndex = 12;
            // 
            // btnPerformIO
            // 
            this.btnPerformIO.Location = new System.Drawing.Point(19, 378);
            this.btnPerformIO.Name = "btnPerformIO";
            this.btnPerformIO.Size = new System.Drawing.Size(75, 23);
            this.btnPerformIO.TabIndex = 13;
            this.btnPerformIO.Text = "&Perform I/O";
            this.btnPerformIO.UseVisualStyleBackColor = true;
            this.btnPerformIO.Click += new System.EventHandler(this.btnPerformIO_Click);
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(380, 377);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(75, 23);
            this.btnExit.TabIndex = 14;
            this.btnExit.Text = "&Exit Program";
            this.btnExit.UseVisualStyleBackColor = true;
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(57, 94);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(106, 13);
            this.label3.TabIndex = 15;
            this.label3.Text = "Number of Channels:";
            // 
            // comboBoxNumChan
            // 
            this.comboBoxNumChan.FormattingEnabled = true;
            this.comboBoxNumChan.Items.AddRange(new object[] {
            "8",
            "16"});
            this.comboBoxNumChan.Location = new System.Drawing.Point(165, 90);
            this.comboBoxNumChan.Name = "comboBoxNumChan";
            this.comboBoxNumChan.Size = new System.Drawing.Size(121, 21);
            this.comboBoxNumChan.TabIndex = 16;
            // 
            // textBoxCounts1
            // 
            this.textBoxCounts1.Location = new System.Drawing.Point(40, 173);
            this.textBoxCounts1.Name = "textBoxCounts1";
            this.textBoxCounts1.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts1.TabIndex = 10;
            // 
            // textBoxVolts1
            // 
            this.textBoxVolts1.Location = new System.Drawing.Point(83, 173);
            this.textBoxVolts1.Name = "textBoxVolts1";
            this.textBoxVolts1.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts1.TabIndex = 17;
            // 
            // textBoxVolts3
            // 
            this.textBoxVolts3.Location = new System.Drawing.Point(83, 225);
            this.textBoxVolts3.Name = "textBoxVolts3";
            this.textBoxVolts3.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts3.TabIndex = 21;
            // 
            // textBoxCounts3
            // 
            this.textBoxCounts3.Location = new System.Drawing.Point(40, 225);
            this.textBoxCounts3.Name = "textBoxCounts3";
            this.textBoxCounts3.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts3.TabIndex = 20;
            // 
            // textBoxVolts2
            // 
            this.textBoxVolts2.Location = new System.Drawing.Point(83, 199);
            this.textBoxVolts2.Name = "textBoxVolts2";
            this.textBoxVolts2.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts2.TabIndex = 19;
            // 
            // textBoxCounts2
            // 
            this.textBoxCounts2.Location = new System.Drawing.Point(40, 199);
            this.textBoxCounts2.Name = "textBoxCounts2";
            this.textBoxCounts2.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts2.TabIndex = 18;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(21, 151);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(13, 13);
            this.label7.TabIndex = 22;
            this.label7.Text = "0";
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(21, 177);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(13, 13);
            this.label9.TabIndex = 23;
            this.label9.Text = "1";
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(21, 203);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(13, 13);
            this.label10.TabIndex = 24;
            this.label10.Text = "2";
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Location = new System.Drawing.Point(21, 228);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(13, 13);
            this.label11.TabIndex = 25;
            this.label11.Text = "3";
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(129, 228);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(13, 13);
            this.label12.TabIndex = 39;
            this.label12.Text = "7";
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Location = new System.Drawing.Point(129, 203);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(13, 13);
            this.label13.TabIndex = 38;
            this.label13.Text = "6";
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Location = new System.Drawing.Point(129, 177);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(13, 13);
            this.label14.TabIndex = 37;
            this.label14.Text = "5";
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Location = new System.Drawing.Point(129, 151);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(13, 13);
            this.label15.TabIndex = 36;
            this.label15.Text = "4";
            // 
            // textBoxVolts7
            // 
            this.textBoxVolts7.Location = new System.Drawing.Point(191, 225);
            this.textBoxVolts7.Name = "textBoxVolts7";
            this.textBoxVolts7.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts7.TabIndex = 35;
            // 
            // textBoxCounts7
            // 
            this.textBoxCounts7.Location = new System.Drawing.Point(148, 225);
            this.textBoxCounts7.Name = "textBoxCounts7";
            this.textBoxCounts7.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts7.TabIndex = 34;
            // 
            // textBoxVolts6
            // 
            this.textBoxVolts6.Location = new System.Drawing.Point(191, 199);
            this.textBoxVolts6.Name = "textBoxVolts6";
            this.textBoxVolts6.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts6.TabIndex = 33;
            // 
            // textBoxCounts6
            // 
            this.textBoxCounts6.Location = new System.Drawing.Point(148, 199);
            this.textBoxCounts6.Name = "textBoxCounts6";
            this.textBoxCounts6.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts6.TabIndex = 32;
            // 
            // textBoxVolts5
            // 
            this.textBoxVolts5.Location = new System.Drawing.Point(191, 173);
            this.textBoxVolts5.Name = "textBoxVolts5";
            this.textBoxVolts5.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts5.TabIndex = 31;
            // 
            // textBoxCounts5
            // 
            this.textBoxCounts5.Location = new System.Drawing.Point(148, 173);
            this.textBoxCounts5.Name = "textBoxCounts5";
            this.textBoxCounts5.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts5.TabIndex = 30;
            // 
            // textBoxVolts4
            // 
            this.textBoxVolts4.Location = new System.Drawing.Point(191, 147);
            this.textBoxVolts4.Name = "textBoxVolts4";
            this.textBoxVolts4.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts4.TabIndex = 29;
            // 
            // textBoxCounts4
            // 
            this.textBoxCounts4.Location = new System.Drawing.Point(148, 147);
            this.textBoxCounts4.Name = "textBoxCounts4";
            this.textBoxCounts4.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts4.TabIndex = 28;
            // 
            // label16
            // 
            this.label16.AutoSize = true;
            this.label16.Location = new System.Drawing.Point(192, 126);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(30, 13);
            this.label16.TabIndex = 27;
            this.label16.Text = "Volts";
            // 
            // label17
            // 
            this.label17.AutoSize = true;
            this.label17.Location = new System.Drawing.Point(146, 126);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(40, 13);
            this.label17.TabIndex = 26;
            this.label17.Text = "Counts";
            // 
            // label18
            // 
            this.label18.AutoSize = true;
            this.label18.Location = new System.Drawing.Point(236, 229);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(19, 13);
            this.label18.TabIndex = 53;
            this.label18.Text = "11";
            // 
            // label19
            // 
            this.label19.AutoSize = true;
            this.label19.Location = new System.Drawing.Point(236, 204);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(19, 13);
            this.label19.TabIndex = 52;
            this.label19.Text = "10";
            // 
            // label20
            // 
            this.label20.AutoSize = true;
            this.label20.Location = new System.Drawing.Point(236, 178);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(13, 13);
            this.label20.TabIndex = 51;
            this.label20.Text = "9";
            // 
            // label21
            // 
            this.label21.AutoSize = true;
            this.label21.Location = new System.Drawing.Point(236, 152);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(13, 13);
            this.label21.TabIndex = 50;
            this.label21.Text = "8";
            // 
            // textBoxVolts11
            // 
            this.textBoxVolts11.Location = new System.Drawing.Point(298, 226);
            this.textBoxVolts11.Name = "textBoxVolts11";
            this.textBoxVolts11.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts11.TabIndex = 49;
            // 
            // textBoxCounts11
            // 
            this.textBoxCounts11.Location = new System.Drawing.Point(255, 226);
            this.textBoxCounts11.Name = "textBoxCounts11";
            this.textBoxCounts11.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts11.TabIndex = 48;
            // 
            // textBoxVolts10
            // 
            this.textBoxVolts10.Location = new System.Drawing.Point(298, 200);
            this.textBoxVolts10.Name = "textBoxVolts10";
            this.textBoxVolts10.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts10.TabIndex = 47;
            // 
            // textBoxCounts10
            // 
            this.textBoxCounts10.Location = new System.Drawing.Point(255, 200);
            this.textBoxCounts10.Name = "textBoxCounts10";
            this.textBoxCounts10.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts10.TabIndex = 46;
            // 
            // textBoxVolts9
            // 
            this.textBoxVolts9.Location = new System.Drawing.Point(298, 174);
            this.textBoxVolts9.Name = "textBoxVolts9";
            this.textBoxVolts9.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts9.TabIndex = 45;
            // 
            // textBoxCounts9
            // 
            this.textBoxCounts9.Location = new System.Drawing.Point(255, 174);
            this.textBoxCounts9.Name = "textBoxCounts9";
            this.textBoxCounts9.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts9.TabIndex = 44;
            // 
            // textBoxVolts8
            // 
            this.textBoxVolts8.Location = new System.Drawing.Point(298, 148);
            this.textBoxVolts8.Name = "textBoxVolts8";
            this.textBoxVolts8.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts8.TabIndex = 43;
            // 
            // textBoxCounts8
            // 
            this.textBoxCounts8.Location = new System.Drawing.Point(255, 148);
            this.textBoxCounts8.Name = "textBoxCounts8";
            this.textBoxCounts8.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts8.TabIndex = 42;
            // 
            // label22
            // 
            this.label22.AutoSize = true;
            this.label22.Location = new System.Drawing.Point(299, 127);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(30, 13);
            this.label22.TabIndex = 41;
            this.label22.Text = "Volts";
            // 
            // label23
            // 
            this.label23.AutoSize = true;
            this.label23.Location = new System.Drawing.Point(253, 127);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(40, 13);
            this.label23.TabIndex = 40;
            this.label23.Text = "Counts";
            // 
            // label24
            // 
            this.label24.AutoSize = true;
            this.label24.Location = new System.Drawing.Point(343, 230);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(19, 13);
            this.label24.TabIndex = 67;
            this.label24.Text = "15";
            // 
            // label25
            // 
            this.label25.AutoSize = true;
            this.label25.Location = new System.Drawing.Point(343, 205);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(19, 13);
            this.label25.TabIndex = 66;
            this.label25.Text = "14";
            // 
            // label26
            // 
            this.label26.AutoSize = true;
            this.label26.Location = new System.Drawing.Point(343, 179);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(19, 13);
            this.label26.TabIndex = 65;
            this.label26.Text = "13";
            // 
            // label27
            // 
            this.label27.AutoSize = true;
            this.label27.Location = new System.Drawing.Point(343, 153);
            this.label27.Name = "label27";
            this.label27.Size = new System.Drawing.Size(19, 13);
            this.label27.TabIndex = 64;
            this.label27.Text = "12";
            // 
            // textBoxVolts15
            // 
            this.textBoxVolts15.Location = new System.Drawing.Point(405, 227);
            this.textBoxVolts15.Name = "textBoxVolts15";
            this.textBoxVolts15.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts15.TabIndex = 63;
            // 
            // textBoxCounts15
            // 
            this.textBoxCounts15.Location = new System.Drawing.Point(362, 227);
            this.textBoxCounts15.Name = "textBoxCounts15";
            this.textBoxCounts15.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts15.TabIndex = 62;
            // 
            // textBoxVolts14
            // 
            this.textBoxVolts14.Location = new System.Drawing.Point(405, 201);
            this.textBoxVolts14.Name = "textBoxVolts14";
            this.textBoxVolts14.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts14.TabIndex = 61;
            // 
            // textBoxCounts14
            // 
            this.textBoxCounts14.Location = new System.Drawing.Point(362, 201);
            this.textBoxCounts14.Name = "textBoxCounts14";
            this.textBoxCounts14.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts14.TabIndex = 60;
            // 
            // textBoxVolts13
            // 
            this.textBoxVolts13.Location = new System.Drawing.Point(405, 175);
            this.textBoxVolts13.Name = "textBoxVolts13";
            this.textBoxVolts13.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts13.TabIndex = 59;
            // 
            // textBoxCounts13
            // 
            this.textBoxCounts13.Location = new System.Drawing.Point(362, 175);
            this.textBoxCounts13.Name = "textBoxCounts13";
            this.textBoxCounts13.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts13.TabIndex = 58;
            // 
            // textBoxVolts12
            // 
            this.textBoxVolts12.Location = new System.Drawing.Point(405, 149);
            this.textBoxVolts12.Name = "textBoxVolts12";
            this.textBoxVolts12.Size = new System.Drawing.Size(32, 20);
            this.textBoxVolts12.TabIndex = 57;
            // 
            // textBoxCounts12
            // 
            this.textBoxCounts12.Location = new System.Drawing.Point(362, 149);
            this.textBoxCounts12.Name = "textBoxCounts12";
            this.textBoxCounts12.Size = new System.Drawing.Size(32, 20);
            this.textBoxCounts12.TabIndex = 56;
            // 
            // label28
            // 
            this.label28.AutoSize = true;
            this.label28.Location = new System.Drawing.Point(406, 128);
            this.label28.Name = "label28";
            this.label28.Size = new System.Drawing.Size(30, 13);
            this.label28.TabIndex = 55;
            this.label28.Text = "Volts";
            // 
            // label29
            // 
            this.label29.AutoSize = true;
            this.label29.Location = new System.Drawing.Point(360, 128);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(40, 13);
            this.label29.TabIndex = 54;
            this.label29.Text = "Counts";
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(474, 405);
            this.Controls.Add(this.label24);
            this.Controls.Add(this.label25);
            this.Controls.Add(this.label26);
            this.Controls.Add(this.label27);
            this.Controls.Add(this.textBoxVolts15);
            this.Controls.Add(this.textBoxCounts15);
            this.Controls.Add(this.textBoxVolts14);
            this.Controls.Add(this.textBoxCounts14);
            this.Controls.Add(this.textBoxVolts13);
            this.Controls.Add(this.textBoxCounts13);
            this.Controls.Add(this.textBoxVolts12);
            this.Controls.Add(this.textBoxCounts12);
            this.Controls.Add(this.label28);
            this.Controls.Add(this.label29);
            this.Controls.Add(this.label18);
            this.Controls.Add(this.label19);
            this.Controls.Add(this.label20);
            this.Controls.Add(this.label21);
            this.Controls.Add(this.textBoxVolts11);
            this.Controls.Add(this.textBoxCounts11);
            this.Controls.Add(this.textBoxVolts10);
            this.Controls.Add(this.textBoxCounts10);
            this.Controls.Add(this.textBoxVolts9);
            this.Controls.Add(this.textBoxCounts9);
            this.Controls.Add(this.textBoxVolts8);
            this.Controls.Add(this.textBoxCounts8);
            this.Controls.Add(this.label22);
            this.Controls.Add(this.label23);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.label14);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.textBoxVolts7);
            this.Controls.Add(this.textBoxCounts7);
            this.Controls.Add(this.textBoxVolts6);
            this.Controls.Add(this.textBoxCounts6);
            this.Controls.Add(this.textBoxVolts5);
            this.Controls.Add(this.textBoxCounts5);
            this.Controls.Add(this.textBoxVolts4);
            this.Controls.Add(this.textBoxCounts4);
            this.Controls.Add(this.label16);
            this.Controls.Add(this.label17);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.textBoxVolts3);
            this.Controls.Add(this.textBoxCounts3);
            this.Controls.Add(this.textBoxVolts2);
            this.Controls.Add(this.textBoxCounts2);
            this.Controls.Add(this.textBoxVolts1);
            this.Controls.Add(this.comboBoxNumChan);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.btnPerformIO);
            this.Controls.Add(this.textBoxStatus);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.textBoxCounts1);
            this.Controls.Add(this.textBoxVolts0);
            this.Controls.Add(this.textBoxCounts0);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.comboBoxPort);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.labelCardName);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.Name = "Form1";
            this.Text = "PCI-A12-16 Sample";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        /// <summary>
        /// These are the designer controls. The 16 count/volt box pairs are reached through
        /// ChannelCounts and ChannelVolts, while labelCardName, comboBoxPort and textBoxStatus are
        /// written by FindCardsWDM.
        /// </summary>
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label labelCardName;
        private System.Windows.Forms.Label label4;
        /// <summary>
        /// Entries are added at run time, one per supported card, as "Port 0: " plus four hex
        /// digits.
        /// </summary>
        private System.Windows.Forms.ComboBox comboBoxPort;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox textBoxCounts0;
        private System.Windows.Forms.TextBox textBoxVolts0;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox textBoxStatus;
        private System.Windows.Forms.Button btnPerformIO;
        private System.Windows.Forms.Button btnExit;
        private System.Windows.Forms.Label label3;
        /// <summary>
        /// Holds the items "8" and "16"; the update paths read only SelectedIndex, never the item
        /// text.
        /// </summary>
        private System.Windows.Forms.ComboBox comboBoxNumChan;
        private System.Windows.Forms.TextBox textBoxCounts1;
        private System.Windows.Forms.TextBox textBoxVolts1;
        private System.Windows.Forms.TextBox textBoxVolts3;
        private System.Windows.Forms.TextBox textBoxCounts3;
        private System.Windows.Forms.TextBox textBoxVolts2;
        private System.Windows.Forms.TextBox textBoxCounts2;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.TextBox textBoxVolts7;
        private System.Windows.Forms.TextBox textBoxCounts7;
        private System.Windows.Forms.TextBox textBoxVolts6;
        private System.Windows.Forms.TextBox textBoxCounts6;
        private System.Windows.Forms.TextBox textBoxVolts5;
        private System.Windows.Forms.TextBox textBoxCounts5;
        private System.Windows.Forms.TextBox textBoxVolts4;
        private System.Windows.Forms.TextBox textBoxCounts4;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.TextBox textBoxVolts11;
        private System.Windows.Forms.TextBox textBoxCounts11;
        private System.Windows.Forms.TextBox textBoxVolts10;
        private System.Windows.Forms.TextBox textBoxCounts10;
        private System.Windows.Forms.TextBox textBoxVolts9;
        private System.Windows.Forms.TextBox textBoxCounts9;
        private System.Windows.Forms.TextBox textBoxVolts8;
        private System.Windows.Forms.TextBox textBoxCounts8;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.Label label27;
        private System.Windows.Forms.TextBox textBoxVolts15;
        private System.Windows.Forms.TextBox textBoxCounts15;
        private System.Windows.Forms.TextBox textBoxVolts14;
        private System.Windows.Forms.TextBox textBoxCounts14;
        private System.Windows.Forms.TextBox textBoxVolts13;
        private System.Windows.Forms.TextBox textBoxCounts13;
        private System.Windows.Forms.TextBox textBoxVolts12;
        private System.Windows.Forms.TextBox textBoxCounts12;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.Label label29;
    }
}
