/*
 * Drives Form1 through its buttons and combo boxes, with the AIOWDM_CARD and AIOWDM_VOLTS settings
 * chosen per test. The message loop is pumped on the test thread so the form's timer ticks and
 * fills its channel labels. Start comes first in every test, so the settings are in place before
 * the form is built and shown. Each test then ends with Stop, or with the Exit button.
 */
using System;
using System.Threading;
using System.Windows.Forms;
using DIO;
using Xunit;

namespace DIO.Tests
{
    // Every Form1 adds its Tick handler to one static timer, so earlier forms tick along with the
    // current one; each test stops reading before it ends.
    public class Form1Tests
    {
        // Inputs 0-7: 9.998 V and -10 V are the 12-bit extremes (2047, -2048), -2.5 V is -512.
        const string Volts = "1,-2.5,9.998,-10,0,3,-0.01,5,4,4,4,4,4,4,4,7";
        /// <summary>
        /// Each count is volts × 4095 / 20, rounded: 1 V gives 204.75, so 205, and 3 V gives
        /// 614.25, so 614. Inputs 8-15 only appear when sixteen channels are read.
        /// </summary>
        static readonly string[] Counts = { "205", "-512", "2047", "-2048", "0", "614", "-2", "1024", "819", "819", "819", "819", "819", "819", "819", "1433" };

        static Form1 Start(string card)
        {
            Environment.SetEnvironmentVariable("AIOWDM_CARD", card);
            Environment.SetEnvironmentVariable("AIOWDM_VOLTS", Volts);
            var form = new Form1();
            form.Show();
            return form;
        }

        static T Find<T>(Form1 form, string name) where T : Control
        {
            return (T)form.Controls[name];
        }

        static void Click(Form1 form, string button)
        {
            Find<Button>(form, button).PerformClick();
        }

        /// <summary>
        /// Processes window messages every 10 ms for up to 10 seconds, so timer ticks run here. It
        /// returns false on timeout, which fails the caller's Assert.True.
        /// </summary>
        static bool PumpUntil(Func<bool> done)
        {
            for (var end = DateTime.Now.AddSeconds(10); DateTime.Now < end; Thread.Sleep(10))
            {
                Application.DoEvents();
                if (done())
                    return true;
            }
            return false;
        }

        static void Stop(Form1 form)
        {
            // Clicking btnPerformIO only while the timer runs makes the click switch reading off
            // rather than start it.
            if (form.TimerEnabled)
                Click(form, "btnPerformIO");
            form.Dispose();
        }

        static void AssertReadings(Form1 form, int channels)
        {
            for (int n = 0; n < Form1.numAnalogInputs; n++)
            {
                // Channels at or beyond the count read must show empty labels. Volts must equal
                // count × 20 / 4095 to four decimal places, so -512 gives about -2.5006.
                Assert.Equal(n < channels ? Counts[n] : "", form.ChannelCounts[n].Text);
                if (n < channels)
                    Assert.Equal(int.Parse(Counts[n]) * 20.0 / 4095.0, double.Parse(form.ChannelVolts[n].Text), 4);
                else
                    Assert.Equal("", form.ChannelVolts[n].Text);
            }
        }

        [Theory]
        [InlineData("ECA9", "PCI-A12-16")]
        [InlineData("ACA8", "PCI-AI12-16")]
        public void StartsWithSupportedCard(string card, string name)
        {
            var form = Start(card);
            Assert.Equal(name, Find<Label>(form, "labelCardName").Text);
            Assert.Equal("Port 0: E000", Find<ComboBox>(form, "comboBoxPort").Text);
            Assert.Equal("This sample demonstrates basic operation of the board.", Find<TextBox>(form, "textBoxStatus").Text);
            Assert.Equal("8", Find<ComboBox>(form, "comboBoxNumChan").Text);
            Assert.Equal(0, form.UseFIFO);
            Stop(form);
        }

        [Fact]
        public void StartsWithoutCardAndTimesOut()
        {
            var form = Start("");
            Assert.Equal("No Card Found", Find<Label>(form, "labelCardName").Text);
            Assert.False(Find<ComboBox>(form, "comboBoxPort").Enabled);
            var status = Find<TextBox>(form, "textBoxStatus");
            Assert.StartsWith("No cards were found!", status.Text);
            // With no card the driver's status port reads 0, so no conversion completes and the
            // form must report a timeout.
            Click(form, "btnPerformIO");
            Assert.True(PumpUntil(() => status.Text.Contains("A/D Timed Out")));
            Stop(form);

            // A card whose device ID is not a supported one is enumerated but rejected.
            form = Start("1234");
            Assert.Equal("No Valid Card Found.", Find<Label>(form, "labelCardName").Text);
            Assert.StartsWith("No valid card was found!", Find<TextBox>(form, "textBoxStatus").Text);
            Assert.False(Find<ComboBox>(form, "comboBoxPort").Enabled);
            Stop(form);
        }

        [Theory]
        [InlineData("ECAA")]
        [InlineData("ECA9")]
        // The supported card is not the last one enumerated; the other card's ports read 0.
        [InlineData("ECAA,1234")]
        public void ReadsInputsUntilStopped(string card)
        {
            var form = Start(card);
            Click(form, "btnPerformIO");
            Assert.Equal("Stop I/O", Find<Button>(form, "btnPerformIO").Text);
            Assert.True(PumpUntil(() => form.ChannelCounts[7].Text != ""));
            AssertReadings(form, 8);

            Click(form, "btnPerformIO");
            // Cleared volts would make any later conversion read 0, so unchanged readings after
            // this 500 ms pump show that no tick updated them after stopping.
            Environment.SetEnvironmentVariable("AIOWDM_VOLTS", "");
            for (var end = DateTime.Now.AddMilliseconds(500); DateTime.Now < end; Thread.Sleep(10))
                Application.DoEvents();
            Assert.Equal("Perform I/O", Find<Button>(form, "btnPerformIO").Text);
            AssertReadings(form, 8);
            Stop(form);
        }

        [Fact]
        public void SixteenChannelsThenEight()
        {
            var form = Start("ECAA");
            var channels = Find<ComboBox>(form, "comboBoxNumChan");
            Click(form, "btnPerformIO");
            // Index 1 switches to sixteen inputs while reading is already running.
            channels.SelectedIndex = 1;
            Assert.True(PumpUntil(() => form.ChannelCounts[15].Text != ""));
            AssertReadings(form, 16);
            channels.SelectedIndex = 0;
            // Channel 15 going blank shows that the form clears the labels of channels no longer
            // read.
            Assert.True(PumpUntil(() => form.ChannelCounts[15].Text == ""));
            AssertReadings(form, 8);
            Stop(form);
        }

        [Fact]
        public void SelectingTheCardKeepsReading()
        {
            var form = Start("ECA9");
            // Selecting the port appends a new-port line to the status, and reading must still
            // work afterwards.
            Find<ComboBox>(form, "comboBoxPort").SelectedIndex = 0;
            Assert.EndsWith("New Port Selected: Port 0: E000", Find<TextBox>(form, "textBoxStatus").Text);
            Click(form, "btnPerformIO");
            Assert.True(PumpUntil(() => form.ChannelCounts[7].Text != ""));
            AssertReadings(form, 8);
            Stop(form);
        }

        [Fact]
        public void ExitClosesTheWindow()
        {
            var form = Start("ECAA");
            // The Exit button alone must leave the form disposed, so this test skips Stop.
            Click(form, "btnExit");
            Assert.True(form.IsDisposed);
        }
    }
}
