// csHamsterII.erc_csHamster and csHamsterII.erc_csSeguridad: the main program imports both
// (FrmPrincipal.vb) and uses no member of either, so each is an empty type the import can name.
namespace csHamsterII
{
    public static class erc_csHamster
    {
    }

    public static class erc_csSeguridad
    {
    }
}
