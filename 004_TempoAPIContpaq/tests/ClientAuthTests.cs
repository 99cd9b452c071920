/*
 * Tests ClientAuth_Contpaqi in three ways: how it splits its scope string, that token validation
 * only checks for a non-empty value, and that the sign-in cache kept by TokenCacheHelper carries
 * over to a second client and is emptied by sign-out. The cache tests write a protected file at
 * TokenCacheHelper.CacheFilePath before they build a client, so its first cache read finds a
 * signed-in account. They delete the file at the end so the next run starts empty.
 */
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using System.Threading.Tasks;
using Tempo_API_Contpaq;
using Tempo_API_Contpaq.Norrivo;
using Xunit;

namespace TempoAPIContpaq.Tests
{
    // One class, so the tests that use the cache file beside the program never run at once.
    public class ClientAuthTests
    {
        const string Cliente = "11111111-2222-3333-4444-555555555555";

        /// <summary>
        /// Every client gets the same fixed settings, so only the scope string differs between
        /// tests.
        /// </summary>
        static ClientAuth_Contpaqi Nuevo(string scopes = "a,b")
        {
            return new ClientAuth_Contpaqi(Cliente, "s", scopes, "https://localhost/tfp/tenant.onmicrosoft.com/B2C_1_signin",
                "http://localhost", "B2C_1_signin", "pk", "sk", "http://127.0.0.1/");
        }

        // A cache as an earlier run would have left it: one signed-in account with its refresh token.
        static void SembrarCuenta()
        {
            // The JSON uses the MSAL v3 cache layout that TokenCacheHelper reads. The
            // refresh-token key and client_id include Cliente, so the seeded account belongs to
            // the client that Nuevo builds.
            string json = @"{
 ""Account"": { ""uid.utid-localhost-utid"": { ""home_account_id"": ""uid.utid"", ""environment"": ""localhost"", ""realm"": ""utid"", ""local_account_id"": ""uid"", ""username"": ""user@example.com"", ""authority_type"": ""MSSTS"" } },
 ""RefreshToken"": { ""uid.utid-localhost-refreshtoken-" + Cliente + @"--"": { ""home_account_id"": ""uid.utid"", ""environment"": ""localhost"", ""credential_type"": ""RefreshToken"", ""client_id"": """ + Cliente + @""", ""secret"": ""rt"" } },
 ""AccessToken"": {}, ""IdToken"": {}, ""AppMetadata"": {} }";
            // The file is protected with the same current-user scope that TokenCacheHelper uses to
            // unprotect it, so the client can read it back.
            File.WriteAllBytes(TokenCacheHelper.CacheFilePath,
                ProtectedData.Protect(Encoding.UTF8.GetBytes(json), null, DataProtectionScope.CurrentUser));
        }

        [Fact]
        public void Scopes_are_split_on_commas_without_trimming()
        {
            // "a, b," splits into three scopes: " b" keeps its leading space, and the trailing
            // comma adds an empty scope.
            Assert.Equal(new[] { "a", " b", "" }, Nuevo("a, b,").scopes);
            Assert.Equal(new[] { "" }, Nuevo("").scopes);
        }

        [Fact]
        public void ValidateToken_checks_presence_only()
        {
            var c = Nuevo();
            Assert.True(c.ValidateToken("x"));
            Assert.False(c.ValidateToken(""));
            Assert.False(c.ValidateToken(null));
        }

        [Fact]
        public async Task Token_cache_is_kept_between_runs_and_sign_out_empties_it()
        {
            SembrarCuenta();
            var primera = Nuevo();
            primera.BuildClient();
            var cuenta = Assert.Single(await primera._publicClientApplication.GetAccountsAsync());
            Assert.Equal("user@example.com", cuenta.Username);

            await primera.SignOutUserAsync();

            // A second client reads the file again, so an empty account list shows the sign-out
            // reached the disk and did not stay in memory.
            var siguiente = Nuevo();
            siguiente.BuildClient();
            Assert.Empty(await siguiente._publicClientApplication.GetAccountsAsync());
            File.Delete(TokenCacheHelper.CacheFilePath);
        }

        [Fact]
        public async Task Silent_token_with_no_cached_account_is_null()
        {
            // With no file the cache starts empty, so the silent request has no account to use and
            // is expected to return null.
            File.Delete(TokenCacheHelper.CacheFilePath);
            var c = Nuevo();
            Assert.NotNull(c.BuildClient());
            Assert.Null(await c.GetAccessTokenSilentAsync());
        }
    }
}
