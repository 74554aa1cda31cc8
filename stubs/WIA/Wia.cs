// Stand-in for the outside scanner/camera library WIA (Windows Image Acquisition, COM, through its
// interop assembly), written from the program's callers. No imaging device is reached from here:
// selecting a device fails as WIA does when none is attached.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace WIA
{
    public enum WiaDeviceType
    {
        UnspecifiedDeviceType = 0,
        ScannerDeviceType = 1,
        CameraDeviceType = 2,
        VideoDeviceType = 3
    }

    /// <summary>Image format identifiers for ShowTransfer.</summary>
    public class FormatID
    {
        public const string wiaFormatPNG = "{B96B3CAF-0728-11D3-9D7B-0000F81EF32E}";
    }

    /// <summary>WIA's own dialogs: choosing a device and transferring an image from it.</summary>
    public class CommonDialogClass
    {
        // WIA_S_NO_DEVICE_AVAILABLE
        private const int NoDeviceAvailable = unchecked((int)0x80210015);

        public Device ShowSelectDevice(WiaDeviceType Type = WiaDeviceType.UnspecifiedDeviceType, bool AlwaysSelectDevice = false, bool SingleSelect = false)
        {
            throw new COMException("No WIA device of the selected type is available.", NoDeviceAvailable);
        }

        public object ShowTransfer(Item Item, string FormatID, bool CancelError)
        {
            throw new COMException("No WIA device of the selected type is available.", NoDeviceAvailable);
        }
    }

    public class Device
    {
        private readonly Items _items = new Items();

        internal Device()
        {
        }

        public Items Items
        {
            get { return _items; }
        }
    }

    /// <summary>A device's items, numbered from 1 as in WIA.</summary>
    public class Items
    {
        private readonly List<Item> _items = new List<Item>();

        internal Items()
        {
        }

        public Item this[int Index]
        {
            get { return _items[Index - 1]; }
        }
    }

    public class Item
    {
        internal Item()
        {
        }
    }

    /// <summary>An image transferred from a device.</summary>
    public class ImageFile
    {
        private readonly byte[] _data;

        internal ImageFile(byte[] data)
        {
            _data = data;
        }

        /// <summary>Writes the image to a new file; like WIA, it does not overwrite one that exists.</summary>
        public void SaveFile(string Filename)
        {
            using (var stream = new FileStream(Filename, FileMode.CreateNew))
                stream.Write(_data, 0, _data.Length);
        }
    }
}
