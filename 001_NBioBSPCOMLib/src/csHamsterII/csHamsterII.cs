using System;
using System.Collections.Generic;
using NITGEN.SDK.NBioBSP;

namespace csHamsterII
{
    /// <summary>
    /// The HAMSTER II reader for the main program: RegistrarEmpleado enrols a finger and returns
    /// its template as "&lt;XmlData&gt;...", "TimeOut" when no finger came in time, or
    /// "HamsterError..." on any other failure. VaciarLasHuellasEn_objNSearch loads the employees'
    /// stored templates into the search list.
    /// </summary>
    public class csHamsterII
    {
        const short LECTOR_AUTOMATICO = 255;
        const int TIEMPO_DE_ESPERA = 10000;

        // Employee code and template of each stored fingerprint.
        readonly List<KeyValuePair<string, NBioAPI.Type.FIR_TEXTENCODE>> objNSearch = new List<KeyValuePair<string, NBioAPI.Type.FIR_TEXTENCODE>>();

        /// <summary>
        /// Rows 1 to pNumeroHuellas of pHuellas hold the employee code (column 0) and its template
        /// (column 1); row 0 is not read. An empty template or the text "Null" means the employee
        /// has no fingerprint. Throws when no row has one.
        /// </summary>
        public void VaciarLasHuellasEn_objNSearch(string[,] pHuellas, int pNumeroHuellas)
        {
            objNSearch.Clear();
            for (int i = 1; i <= pNumeroHuellas; i++)
            {
                string strHuella = pHuellas[i, 1];
                if (string.IsNullOrEmpty(strHuella) || strHuella == "Null")
                    continue;
                NBioAPI.Type.FIR_TEXTENCODE textFIR = new NBioAPI.Type.FIR_TEXTENCODE();
                textFIR.TextFIR = strHuella;
                textFIR.IsWideChar = false;
                objNSearch.Add(new KeyValuePair<string, NBioAPI.Type.FIR_TEXTENCODE>(pHuellas[i, 0], textFIR));
            }
            if (objNSearch.Count == 0)
                throw new Exception("No hay huellas para la busqueda");
        }

        /// <summary>
        /// Enrols the finger on the reader; pSistema names the program and goes in the template's
        /// payload.
        /// </summary>
        public string RegistrarEmpleado(string pSistema)
        {
            NBioAPI objNBioAPI = new NBioAPI();
            uint ret = objNBioAPI.OpenDevice(LECTOR_AUTOMATICO);
            if (ret != NBioAPI.Error.NONE)
                return MensajeDeError(ret);

            NBioAPI.Type.FIR_PAYLOAD payload = new NBioAPI.Type.FIR_PAYLOAD();
            payload.Data = pSistema;
            NBioAPI.Type.HFIR hNuevoFIR = null;
            ret = objNBioAPI.Enroll(ref hNuevoFIR, out hNuevoFIR, payload, TIEMPO_DE_ESPERA, null, null);
            NBioAPI.Type.FIR_TEXTENCODE textFIR = null;
            if (ret == NBioAPI.Error.NONE)
                ret = objNBioAPI.GetTextFIRFromHandle(hNuevoFIR, out textFIR, false);
            objNBioAPI.CloseDevice(LECTOR_AUTOMATICO);

            if (ret == NBioAPI.Error.CAPTURE_TIMEOUT)
                return "TimeOut";
            if (ret != NBioAPI.Error.NONE)
                return MensajeDeError(ret);
            return "<XmlData>" + textFIR.TextFIR + "</XmlData>";
        }

        private static string MensajeDeError(uint ret)
        {
            return "HamsterError: " + NBioAPI.Error.GetErrorDescription(ret) + " [" + ret.ToString() + "]";
        }
    }
}
