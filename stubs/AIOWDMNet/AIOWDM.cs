// Stand-in for AIOWDMNet, the .NET wrapper of the analog input card's driver: there is no card
// and no driver here. It simulates the cards from two settings, read at each call:
// AIOWDM_CARD, the cards' PCI device IDs in hex, comma-separated in enumeration order (unset or
// empty: no card), and AIOWDM_VOLTS, comma-separated volts on inputs 0..15 (a missing value is 0).
// Only the first card answers as the analog input card; the ports of the others read 0.
using System;
using System.Collections.Generic;
using System.Globalization;

namespace AIOWDMNet
{
    public static class AIOWDM
    {
        const uint CardBase = 0xE000;

        static int selectedChannel;
        static ushort lastConversion;
        static bool conversionDone;
        static readonly int[] scanSlots = { -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1 };
        static readonly Queue<ushort> fifo = new Queue<ushort>();

        static string[] Cards
        {
            get { return (Environment.GetEnvironmentVariable("AIOWDM_CARD") ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries); }
        }

        public static ushort InPortB(uint port)
        {
            return 0;
        }

        public static int GetNumCards()
        {
            return Cards.Length;
        }

        public static uint QueryCardInfo(int cardNum, out uint deviceId, out uint baseAddress, out uint nameSize, out string name)
        {
            deviceId = baseAddress = nameSize = 0;
            name = "";
            if (cardNum < 0 || cardNum >= GetNumCards())
                return 1;
            deviceId = Convert.ToUInt32(Cards[cardNum], 16);
            baseAddress = CardBase;
            name = "PCI";
            nameSize = (uint)name.Length;
            return 0;
        }

        // The data word of one conversion of input n: the channel in bits 15-12, the
        // two's-complement count in bits 11-0.
        static ushort Convert12Bit(int channel)
        {
            string[] volts = (Environment.GetEnvironmentVariable("AIOWDM_VOLTS") ?? "").Split(',');
            double value = 0;
            if (channel < volts.Length && volts[channel].Trim() != "")
                value = double.Parse(volts[channel], CultureInfo.InvariantCulture);
            int count = (int)Math.Max(-2048, Math.Min(2047, Math.Round(value * 4095 / 20)));
            return (ushort)((channel << 12) | (count & 0xFFF));
        }

        public static void RelOutPortB(int card, uint register, byte value)
        {
            if (card != 0 || GetNumCards() == 0)
                return;
            if (register == 0x00)
            {
                lastConversion = Convert12Bit(selectedChannel);
                conversionDone = true;
            }
            else if (register == 0x04)
            {
                if ((value & 0x40) != 0)
                {
                    fifo.Clear();
                    for (int slot = 0; slot < scanSlots.Length; slot++)
                        scanSlots[slot] = -1;
                }
                if ((value & 0x01) != 0)
                    foreach (int channel in scanSlots)
                        if (channel >= 0)
                            fifo.Enqueue(Convert12Bit(channel));
            }
        }

        public static void RelOutPort(int card, uint register, ushort value)
        {
            if (card != 0 || GetNumCards() == 0 || register != 0x02)
                return;
            selectedChannel = (value >> 4) & 0x0F;
            scanSlots[value >> 12] = selectedChannel;
        }

        public static byte RelInPortB(int card, uint register)
        {
            if (card != 0 || GetNumCards() == 0 || register != 0x04)
                return 0;
            return (byte)((conversionDone ? 0x80 : 0) | (fifo.Count > 0 ? 0x02 : 0x04));
        }

        public static ushort RelInPort(int card, uint register)
        {
            if (card != 0 || GetNumCards() == 0 || register != 0x00)
                return 0;
            if (fifo.Count > 0)
                return fifo.Dequeue();
            conversionDone = false;
            return lastConversion;
        }
    }
}
