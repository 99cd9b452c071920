// Stand-in for NBioAPI of the NITGEN NBioBSP fingerprint SDK (NBioBSPNET.dll): the members
// that csHuellaDigital and csHamsterII call. The device is LectorSimulado; a template is a
// fixed header plus a SHA-256 digest of the finger read, so two reads of the same finger match.
using System;
using System.Security.Cryptography;
using System.Text;

namespace NITGEN.SDK.NBioBSP
{
    public class NBioAPI
    {
        const short NINGUNO = 0;
        static readonly byte[] Cabecera = { 0x46, 0x49, 0x52, 0x01 };
        short dispositivoAbierto = NINGUNO;

        public uint OpenDevice(short id)
        {
            if (!LectorSimulado.Conectado || id == NINGUNO)
                return Error.DEVICE_OPEN_FAILED;
            dispositivoAbierto = id;
            return Error.NONE;
        }

        public uint CloseDevice(short id)
        {
            if (id == NINGUNO || id != dispositivoAbierto)
                return Error.DEVICE_NOT_OPENED;
            dispositivoAbierto = NINGUNO;
            return Error.NONE;
        }

        public uint CheckFinger(out bool fingerExist)
        {
            fingerExist = false;
            uint ret = DispositivoListo();
            if (ret != Error.NONE)
                return ret;
            fingerExist = LectorSimulado.Dedo != null;
            return Error.NONE;
        }

        /// <summary>
        /// This stub ignores purpose, timeout, audit data and window option, and it answers at once
        /// from LectorSimulado. The SDK's Capture instead waits for a finger on the reader for up
        /// to the given timeout.
        /// </summary>
        public uint Capture(byte purpose, out Type.HFIR capturedFIR, int timeout, Type.HFIR auditData, object windowOption)
        {
            return LeerDedo(out capturedFIR);
        }

        /// <summary>
        /// This stub ignores storedFIR and payload, and a single read of the current finger becomes
        /// the new template. The SDK's Enroll captures the finger through its enrollment process
        /// and can add to a stored FIR.
        /// </summary>
        public uint Enroll(ref Type.HFIR storedFIR, out Type.HFIR newFIR, Type.FIR_PAYLOAD payload, int timeout, Type.HFIR auditData, object windowOption)
        {
            return LeerDedo(out newFIR);
        }

        public uint GetTextFIRFromHandle(Type.HFIR hFIR, out Type.FIR_TEXTENCODE textFIR, bool isWideChar)
        {
            textFIR = null;
            if (hFIR == null)
                return Error.INVALID_HANDLE;
            textFIR = new Type.FIR_TEXTENCODE { TextFIR = Convert.ToBase64String(hFIR.Plantilla), IsWideChar = isWideChar };
            return Error.NONE;
        }

        public uint GetFIRFromHandle(Type.HFIR hFIR, out Type.FIR fir)
        {
            fir = null;
            if (hFIR == null)
                return Error.INVALID_HANDLE;
            fir = new Type.FIR { Data = (byte[])hFIR.Plantilla.Clone() };
            return Error.NONE;
        }

        public uint VerifyMatch(Type.FIR_TEXTENCODE capturedFIR, Type.FIR_TEXTENCODE storedFIR, out bool result, Type.FIR_PAYLOAD payload)
        {
            result = false;
            if (capturedFIR == null)
                return Error.INVALID_HANDLE;
            return Comparar(Plantilla(capturedFIR), storedFIR, out result);
        }

        public uint VerifyMatch(Type.HFIR capturedFIR, Type.FIR_TEXTENCODE storedFIR, out bool result, Type.FIR_PAYLOAD payload)
        {
            result = false;
            if (capturedFIR == null)
                return Error.INVALID_HANDLE;
            return Comparar(capturedFIR.Plantilla, storedFIR, out result);
        }

        uint DispositivoListo()
        {
            if (dispositivoAbierto == NINGUNO)
                return Error.DEVICE_NOT_OPENED;
            if (!LectorSimulado.Conectado)
                return Error.DEVICE_OPEN_FAILED;
            return Error.NONE;
        }

        // A read with no finger on the reader runs out of time.
        uint LeerDedo(out Type.HFIR hFIR)
        {
            hFIR = null;
            uint ret = DispositivoListo();
            if (ret != Error.NONE)
                return ret;
            if (LectorSimulado.Dedo == null)
                return Error.CAPTURE_TIMEOUT;
            byte[] plantilla = new byte[Cabecera.Length + 32];
            Cabecera.CopyTo(plantilla, 0);
            using (SHA256 sha = SHA256.Create())
                sha.ComputeHash(Encoding.UTF8.GetBytes(LectorSimulado.Dedo)).CopyTo(plantilla, Cabecera.Length);
            hFIR = new Type.HFIR { Plantilla = plantilla };
            return Error.NONE;
        }

        static uint Comparar(byte[] capturada, Type.FIR_TEXTENCODE storedFIR, out bool result)
        {
            result = false;
            byte[] guardada = storedFIR == null ? null : Plantilla(storedFIR);
            if (!EsPlantilla(capturada) || !EsPlantilla(guardada))
                return Error.INVALID_FIR;
            result = true;
            // Two templates match here only when they are byte-for-byte equal. The SDK's matcher
            // compares fingerprint features instead, so it accepts different reads of the same
            // finger.
            for (int i = 0; i < capturada.Length; i++)
                result &= capturada[i] == guardada[i];
            return Error.NONE;
        }

        static byte[] Plantilla(Type.FIR_TEXTENCODE textFIR)
        {
            try { return Convert.FromBase64String(textFIR.TextFIR ?? ""); }
            catch (FormatException) { return null; }
        }

        static bool EsPlantilla(byte[] datos)
        {
            if (datos == null || datos.Length != Cabecera.Length + 32)
                return false;
            for (int i = 0; i < Cabecera.Length; i++)
                if (datos[i] != Cabecera[i])
                    return false;
            return true;
        }

        public static class Error
        {
            public const uint NONE = 0;
            public const uint INVALID_HANDLE = 1;
            public const uint DEVICE_OPEN_FAILED = 2;
            public const uint DEVICE_NOT_OPENED = 3;
            public const uint CAPTURE_TIMEOUT = 4;
            public const uint INVALID_FIR = 5;

            public static string GetErrorDescription(uint errCode)
            {
                switch (errCode)
                {
                    case NONE: return "Sin error";
                    case INVALID_HANDLE: return "Huella no capturada";
                    case DEVICE_OPEN_FAILED: return "No se pudo abrir el dispositivo";
                    case DEVICE_NOT_OPENED: return "El dispositivo no está abierto";
                    case CAPTURE_TIMEOUT: return "Tiempo de captura agotado";
                    case INVALID_FIR: return "Datos de huella no válidos";
                    default: return "Error desconocido";
                }
            }
        }

        public static class Type
        {
            public static class FIR_PURPOSE
            {
                public const byte VERIFY = 1;
            }

            /// <summary>Handle of a template held by the SDK.</summary>
            public class HFIR
            {
                internal byte[] Plantilla;
            }

            public class FIR
            {
                public byte[] Data;
            }

            public class FIR_TEXTENCODE
            {
                public string TextFIR;
                public bool IsWideChar;
            }

            public class FIR_PAYLOAD
            {
                public string Data;
            }

            public class DEVICE_INFO_EX
            {
            }
        }
    }
}
