// Stand-in for the fingerprint reader hardware behind the NITGEN NBioBSP SDK: what the reader
// sees is this state, set by a test or, for a run, by the environment variables
// NBIOBSP_DISPOSITIVO (1 = a reader is plugged in) and NBIOBSP_DEDO (the finger on the reader).
using System;

namespace NITGEN.SDK.NBioBSP
{
    public static class LectorSimulado
    {
        /// <summary>True while a reader is plugged in.</summary>
        public static bool Conectado = Environment.GetEnvironmentVariable("NBIOBSP_DISPOSITIVO") == "1";

        /// <summary>The finger currently on the reader (any text naming it), or null when none is.</summary>
        public static string Dedo = Environment.GetEnvironmentVariable("NBIOBSP_DEDO");
    }
}
