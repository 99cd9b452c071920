/*
 * Wraps a fingerprint-reader SDK object to enroll a fingerprint, returned as a text or binary
 * template, and to match a freshly captured print against stored templates. Public methods begin
 * with Inicializa, then open the reader (SeDetectoDispositivo), check for a finger (AutoDeteccion)
 * and capture (CapturaDeHuellaDactilar), in that order. The capture is kept in the fields
 * hCapturedFIR and m_textFIR, which the matching loops read. Helpers signal success with the
 * string "TRUE", and callers receive "ID: ..." or a Spanish message.
 */
using System;

namespace csHuellaDigital
{
    public class csHuellaDigital
    {
        /// <summary>
        /// SDK instance; replaced by a new one on every Inicializa and null only before the first
        /// call.
        /// </summary>
        NITGEN.SDK.NBioBSP.NBioAPI m_NBioAPI;
        /// <summary>
        /// Reader ID last opened successfully; reset to 0 by Inicializa and used as the ID to
        /// close.
        /// </summary>
        short m_OpenedDeviceID;
        /// <summary>
        /// Passed into Enroll by ref and overwritten with the handle of the newly enrolled
        /// template; Inicializa sets it back to null first.
        /// </summary>
        NITGEN.SDK.NBioBSP.NBioAPI.Type.HFIR m_hNewFIR;
        /// <summary>
        /// Handle of the latest capture, read by ProcesoDeVerificacionBinario.
        /// </summary>
        NITGEN.SDK.NBioBSP.NBioAPI.Type.HFIR hCapturedFIR;
        NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR m_biFIR;
        /// <summary>
        /// Text form of the latest capture or enrollment; Inicializa does not clear it, so it
        /// survives between calls on the same instance.
        /// </summary>
        NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_TEXTENCODE m_textFIR;
        NITGEN.SDK.NBioBSP.NBioAPI.Type.DEVICE_INFO_EX[] m_DeviceInfoEx;

        /// <summary>
        /// Closes whatever reader ID was last recorded before discarding the old SDK instance, so a
        /// reader opened by an earlier call is released before a new instance starts.
        /// </summary>
        private void Inicializa()
        {
            if (m_NBioAPI != null)
            {
                m_NBioAPI.CloseDevice(m_OpenedDeviceID);
            }
            m_NBioAPI = new NITGEN.SDK.NBioBSP.NBioAPI();
            m_OpenedDeviceID = 0;
            m_hNewFIR = null;
        }
        /// <summary>
        /// Builds "msg, description [code]" from the SDK's description of the return code.
        /// </summary>
        private string  FormatErrorMsg(string msg, uint ret)
        {
            return msg + ", " + NITGEN.SDK.NBioBSP.NBioAPI.Error.GetErrorDescription(ret) + " [" + (ret).ToString() + "]";
        }
        /// <summary>
        /// Closes the recorded ID, then opens ID 255; only on success does m_OpenedDeviceID become
        /// 255, otherwise it keeps its previous value and false is returned.
        /// </summary>
        private bool SeDetectoDispositivo()
        {
            short id = 255;
		    id = 255;

		    m_NBioAPI.CloseDevice(m_OpenedDeviceID);		//Close OpenDevice
		    uint ret = m_NBioAPI.OpenDevice(id);			//Open OpenDevice
            if (ret == NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
		    {
                m_OpenedDeviceID = id;
                return true;
            }
		    return false;
        }
        /// <summary>
        /// Same open sequence after a fresh Inicializa, but reports 255 on success or -1 on
        /// failure; the reader stays open on success.
        /// </summary>
        public short ObtenerIdDispositivo()
        {
            Inicializa();
            short id = 255;
            id = 255;

            m_NBioAPI.CloseDevice(m_OpenedDeviceID);		//Close OpenDevice
            uint ret = m_NBioAPI.OpenDevice(id);			//Open OpenDevice
            if (ret == NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
            {
                m_OpenedDeviceID = id;
                return id;
            }
            return -1;
        }
        /// <summary>
        /// Returns "TRUE" only when the reader opens and CheckFinger reports a finger present; the
        /// reader is then left open so a capture can follow. Both failure branches close ID 255 and
        /// return a message instead.
        /// </summary>
        public string AutoDeteccion()
        {
            Inicializa();
            bool FingerStatus;
            uint ret;

            if (!SeDetectoDispositivo())
		    {
                return "Dispositivo lector de huella no encontrado";
            }

		    ret = m_NBioAPI.CheckFinger(out FingerStatus);
		    if (ret != NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
		    {
                m_NBioAPI.CloseDevice(255);
                return "Error en la autodetección, " + NITGEN.SDK.NBioBSP.NBioAPI.Error.GetErrorDescription(ret) + " [" + (ret).ToString() + "]";
		    }else if (FingerStatus== false)
            {
                m_NBioAPI.CloseDevice(255);
                return "No hay solicitud de huella";
            }
            return "TRUE";
        }
        /// <summary>
        /// Needs an open reader, as left by AutoDeteccion; stores the capture handle in
        /// hCapturedFIR and its text form in m_textFIR for the matching loops.
        /// </summary>
        private string CapturaDeHuellaDactilar()
        {
            uint ret = m_NBioAPI.Capture(NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PURPOSE.VERIFY, out hCapturedFIR, -1, null, null);
            if (ret != NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
            {
                m_NBioAPI.CloseDevice(255);
                FormatErrorMsg("Error", ret);
                return "Error en la captura de la huella, " + NITGEN.SDK.NBioBSP.NBioAPI.Error.GetErrorDescription(ret) + " [" + (ret).ToString() + "]";
            }
            m_NBioAPI.GetTextFIRFromHandle(hCapturedFIR, out m_textFIR, true);
            return "TRUE";

        }

        /// <summary>
        /// Re-initializes and opens the reader, enrolls with an empty payload, and returns
        /// "TEXTFIR: " followed by the text template; an enroll failure yields an empty string, and
        /// a missing reader yields the not-found message.
        /// </summary>
        public string EjecutaENROLL_Texto()
        {
            Inicializa();
		    if (!SeDetectoDispositivo())
		    {
			    return "Dispositivo lector de huella no encontrado";
		    }

		    NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD Payload = new NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD();
            Payload.Data = "";

            uint ret = m_NBioAPI.Enroll(ref m_hNewFIR, out m_hNewFIR, Payload, -1, null, null);//Enroll the captured FIR
            if (ret == NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
		    {
			    m_NBioAPI.GetTextFIRFromHandle(m_hNewFIR, out m_textFIR, true);//save in Text Data
                m_NBioAPI.CloseDevice(m_OpenedDeviceID);
                return "TEXTFIR: " + m_textFIR.TextFIR;
            }
		    else
		    {
			    m_NBioAPI.CloseDevice(m_OpenedDeviceID);
			    FormatErrorMsg("Error en el proceso: (Enroll)", ret);
			    return "";
		    }
        }

        /// <summary>
        /// Expects rows 1 to intCantItemsDelArray of pId_FIR, with the ID in column 0 and a text
        /// template in column 1; row 0 is never read, so the array needs intCantItemsDelArray + 1
        /// rows. Only "SI" triggers detection and capture; any other value compares the m_textFIR
        /// left by an earlier call on this instance.
        /// </summary>
        public string ProcesoDeVerificacionTexto(string[,] pId_FIR, int intCantItemsDelArray,string pConAutoDeteccion)
        {
            if (pConAutoDeteccion == "SI")
            {
                string vAutoDeteccion;
                vAutoDeteccion = AutoDeteccion();
                if (vAutoDeteccion != "TRUE")
                {
                    return vAutoDeteccion;
                }

                //Captura de huella
                string vCapturaDeHuella;
                vCapturaDeHuella = CapturaDeHuellaDactilar();
                if (vCapturaDeHuella != "TRUE")
                {
                    return vCapturaDeHuella;
                }
            }
            else
            {
                // Inicializa resets the SDK and handles but keeps m_textFIR, which the loop below
                // compares.
                Inicializa();
            }
            uint ret;
            bool result;

            NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD resultPayload = new NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD();
            NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_TEXTENCODE textFIR = new NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_TEXTENCODE();
            textFIR.IsWideChar = true;
            // First match wins: with row 1 = {"7", template} and a count of 1, a match returns
            // "ID: 7"; rows with an empty template are skipped, and no match ends in "EMPLEADO NO
            // ENCONTRADO".
            for (int i = 1; i <= intCantItemsDelArray; i++)
            {
                if( pId_FIR[i,1].Length>0 )
                {
                    //******comparación de huellas
                    textFIR.TextFIR = pId_FIR[i, 1];
                    ret = m_NBioAPI.VerifyMatch(m_textFIR, textFIR, out result, null);
                    if (ret != NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
                    {
                        m_NBioAPI.CloseDevice(255);
                        FormatErrorMsg("", ret);
                        return "Error en la verificación de la huella entrante: (VerifyMatch), " + NITGEN.SDK.NBioBSP.NBioAPI.Error.GetErrorDescription(ret) + " [" + (ret).ToString() + "]";
                    }
                    else if (result)
                    {
                        if (resultPayload.Data != null)
                        {
                            m_NBioAPI.CloseDevice(255);
                            return "";
                        }
                        m_NBioAPI.CloseDevice(255);
                        return "ID: " + pId_FIR[i,0];
                    }
                }
            }
            m_NBioAPI.CloseDevice(255);
            return "EMPLEADO NO ENCONTRADO";
        }


        /// <summary>
        /// Binary counterpart of EjecutaENROLL_Texto, returning the template bytes from
        /// GetFIRFromHandle, or null when the reader is missing or enrolling fails.
        /// </summary>
        public byte[] EjecutaENROLL_Binario()
        {
            Inicializa();
            if (!SeDetectoDispositivo())
            {
                return null;
            }

            NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD Payload = new NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD();
            Payload.Data = "";

            uint ret = m_NBioAPI.Enroll(ref m_hNewFIR, out m_hNewFIR, Payload, -1, null, null);//Enroll the captured FIR
            if (ret == NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
            {
                m_NBioAPI.GetFIRFromHandle(m_hNewFIR, out m_biFIR);
                m_NBioAPI.CloseDevice(m_OpenedDeviceID);
                return m_biFIR.Data;
            }
            else
            {
                m_NBioAPI.CloseDevice(m_OpenedDeviceID);
                FormatErrorMsg("Error en el proceso: (Enroll)", ret);
                return null;
            }
        }

        /// <summary>
        /// Always detects and captures first, then compares the captured handle with each stored
        /// text template; a detection or capture message is returned as is.
        /// </summary>
        public string ProcesoDeVerificacionBinario(System.Data.DataView pDataView)
        {

            string vAutoDeteccion;
            vAutoDeteccion = AutoDeteccion();
            if (vAutoDeteccion != "TRUE")
            {
                return vAutoDeteccion;
            }
            //Captura de huella
            string vCapturaDeHuella;
            vCapturaDeHuella = CapturaDeHuellaDactilar();
            if (vCapturaDeHuella != "TRUE")
            {
                return vCapturaDeHuella;
            }
            uint ret;
            bool result;

            NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD resultPayload = new NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_PAYLOAD();
            NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_TEXTENCODE textFIR = new NITGEN.SDK.NBioBSP.NBioAPI.Type.FIR_TEXTENCODE();
            textFIR.IsWideChar = true;
            // Columns[1].Table is the view's own table, so every table row is visited regardless
            // of the view's filter or sort; the table needs at least two columns plus
            // TEXTFIR_HAMSTERII and idEmpleadoRegistrado, and the first matching row's ID is
            // returned.
            foreach (System.Data.DataRow row in pDataView.Table.Columns[1].Table.Rows)// recorriendo las filas
            {
                //******comparación de huellas
                textFIR.TextFIR = Convert.ToString(row["TEXTFIR_HAMSTERII"]);
                ret = m_NBioAPI.VerifyMatch(hCapturedFIR, textFIR, out result, null);
                if (ret != NITGEN.SDK.NBioBSP.NBioAPI.Error.NONE)
                {
                    m_NBioAPI.CloseDevice(255);
                    FormatErrorMsg("", ret);
                    return "Error en la verificación de la huella entrante: (VerifyMatch), " + NITGEN.SDK.NBioBSP.NBioAPI.Error.GetErrorDescription(ret) + " [" + (ret).ToString() + "]";
                }
                if (result)
                {
                    if (resultPayload.Data != null)
                    {
                        m_NBioAPI.CloseDevice(255);
                        return "";
                    }
                    m_NBioAPI.CloseDevice(255);
                    return "ID: " + row["idEmpleadoRegistrado"];
                }
            }

            m_NBioAPI.CloseDevice(255);
            return "EMPLEADO NO ENCONTRADO";
        }
    }
}
