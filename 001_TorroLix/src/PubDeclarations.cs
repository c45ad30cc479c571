/*
 * Static shared state for the program: the application's directory, numbered test and result
 * codes, a record type for each drive, a fixed table of those records, and a message-box helper.
 * Nothing here is instantiated; callers read and write the public static fields directly, so a
 * value set in one place is seen everywhere.
 */
using Microsoft.VisualBasic;

namespace TorroLix {
    internal static class PubDeclarations {
        /// <summary>
        /// Both directory fields start with the same value, the folder holding the running
        /// application's assembly, read once when the class is first used.
        /// </summary>
        public static string mainDirectory = new Microsoft.VisualBasic.ApplicationServices.ApplicationBase().Info.DirectoryPath;
        public static string caldeviaEngDirectory = new Microsoft.VisualBasic.ApplicationServices.ApplicationBase().Info.DirectoryPath;
        public const string STXFILENAME = "STXCON.EXE";

        /// <summary>
        /// Each member has an explicit number, so casting an int from 0 to 20 to Tests gives the
        /// same test even if the members are reordered.
        /// </summary>
        public enum Tests {
            DEVICE_DISCOVERY = 0,
            DEVICE_PREFERENCES = 1,
            INQUIRY = 2,
            SHORT_DST = 3,
            LONG_DST = 4,
            SMART_CHECK = 5,
            RMA_CONFIRM = 6,
            SHORT_GENERIC = 7,
            LONG_GENERIC = 8,
            GET_LOG_SCSI = 9,
            GET_LOG_ATA = 10,
            LOW_FORMAT = 11,
            FIRMWARE_DOWNLOAD = 12,
            GET_MODE_PAGES = 13,
            SET_MODE_PAGES = 14,
            SET_CAPACITY = 15,
            SET_SECTOR_SIZE = 16,
            STRESS_TEST = 17,
            DRIVE_ERASE_RAPID = 18,
            DRIVE_ERASE_FULL = 19,
            DRIVE_ERASE_DOD = 20
        }

        /// <summary>
        /// The members are numbered implicitly from 0, so PASS is 0 and FAIL is 1, the same values
        /// as the int constants at the end of the class.
        /// </summary>
        public enum ResultCodes {
            PASS,
            FAIL,
            ABORTED,
            NO_DEVICES_FOUND,
            PROGRAM_ERROR
        }

        // struct to store the drive's information
        public struct deviceInformation {
            public string peripheralDeviceType;
            public string vendorId;
            public string productID;
            public string productRevLevel;
            public string copyright;
            public string capacity;
            public string blockSize;
            public string scsifw;
            public string ramrelease;
            public string romrelease;
            public string ramdate;
            public string romdate;
            public string poh;
            public string hoursSinceDST;
            public string temp;
        }

        /// <summary>
        /// Per-drive record; as a struct it is copied on assignment, and its nested deviceInfo is
        /// copied with it.
        /// </summary>
        public struct deviceStruct {
            public int Device;
            public int DisplayRow;
            public string CALDEVIAInterface;
            public string Model;
            public string Serial;
            public string FWRev;
            public System.Diagnostics.Process devProcess;
            public bool SafeToWrite;
            public bool IsDalvetia;
            public string ReturnString;
            public string CurrentTest;
            public bool Idle;
            public bool LoggedProcess;
            public object Pipe;
            public string PipeText;
            public string PipeStatus;
            public string PipeStep;
            public string PipeOverAll;
            public bool Selected;
            public string LastResult;
            public bool BootDrive;
            public string driveInfo;
            public deviceInformation deviceInfo;
            public string firmwareFileName;
            public bool wce;
            public bool rcd;
            public bool pm;
        }
        /// <summary>
        /// Holds 513 records, indices 0 to 512. Change one through myDevices[i].field, since
        /// copying an element to a local and editing the copy leaves the table unchanged.
        /// </summary>
        public static deviceStruct[] myDevices = new deviceStruct[513];

        // used for variable length files (read/write/etc)
        public const int ForReading = 1, ForWriting = 2;
        public static object configFile;


        //device access variables
        public static object fso;
        public static object f;
        public static object ts;
        public static object fc;
        public static object fld;

        public static void UserAlert(int ErrorCode, int testFunction) {
            // alert user of errors
            string errorDescription = "";
            string title = "";
            Interaction.MsgBox(errorDescription, MsgBoxStyle.OkOnly, title);
        }

        public const int PASS = 0;
        public const int FAIL = 1;
    }
}
