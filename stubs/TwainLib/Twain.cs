// Stand-in for the TWAIN scanner library (COMERCIAL.TwainLib) that 001_COMERCIAL's FormD calls.
// A scanner is a device and TWAIN a Windows service, neither of which is here: this stand-in
// finds no source, so choosing a scanner ends as if the user chose none, and no picture arrives.
using System;
using System.Collections;
using System.Windows.Forms;

namespace COMERCIAL.TwainLib
{
    public enum TwainCommand
    {
        Not = -1,
        Null = 0,
        TransferReady = 1,
        CloseRequest = 2,
        CloseOk = 3,
        DeviceEvent = 4
    }

    public class Twain
    {
        public void Init(IntPtr hwndp)
        {
        }

        // There is no source to choose.
        public bool Select()
        {
            return false;
        }

        public void Acquire()
        {
        }

        // No message comes from a source.
        public TwainCommand PassMessage(ref Message m)
        {
            return TwainCommand.Not;
        }

        public ArrayList TransferPictures()
        {
            return new ArrayList();
        }

        public void CloseSrc()
        {
        }
    }
}
