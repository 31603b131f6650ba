// Stand-in for zkemkeeper, the ZKTeco attendance clock's SDK (a device reached through COM).
// No clock is attached to this machine and none is looked for on the network: connecting
// reports failure, and the clock's log holds no records.
namespace zkemkeeper
{
    public interface CZKEM
    {
        bool Connect_Net(string IPAdd, int Portl);
        bool ReadAllGLogData(int dwMachineNumber);
        bool SSR_GetGeneralLogData(int dwMachineNumber, out string dwEnrollNumber, out int dwVerifyMode, out int dwInOutMode,
            out int dwYear, out int dwMonth, out int dwDay, out int dwHour, out int dwMinute, out int dwSecond, ref int dwWorkCode);
        void Disconnect();
    }

    public class CZKEMClass : CZKEM
    {
        private bool connected;

        /// <summary>No clock answers: always False.</summary>
        public bool Connect_Net(string IPAdd, int Portl)
        {
            connected = false;
            return connected;
        }

        /// <summary>Reads the clock's log into the buffer; without a connection there is none.</summary>
        public bool ReadAllGLogData(int dwMachineNumber)
        {
            return connected;
        }

        /// <summary>The next record of the read log; the buffer is empty, so always False.</summary>
        public bool SSR_GetGeneralLogData(int dwMachineNumber, out string dwEnrollNumber, out int dwVerifyMode, out int dwInOutMode,
            out int dwYear, out int dwMonth, out int dwDay, out int dwHour, out int dwMinute, out int dwSecond, ref int dwWorkCode)
        {
            dwEnrollNumber = "";
            dwVerifyMode = dwInOutMode = dwYear = dwMonth = dwDay = dwHour = dwMinute = dwSecond = 0;
            return false;
        }

        /// <summary>Ends the session with the clock; there is none to end.</summary>
        public void Disconnect()
        {
            connected = false;
        }
    }
}
