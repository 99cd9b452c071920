/*
 * Wraps MSAL public-client sign-in against an Azure AD B2C authority. The constructor stores the
 * settings, and BuildClient must run first because every other method uses the client application
 * it creates. Interactive methods open a sign-in page. Silent methods reuse the first cached
 * account. Results and accounts are kept on shared fields. Failures are reported to a message box
 * or the console and come back as null.
 */
using Microsoft.Identity.Client;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Forms;
using Tempo_API_Contpaq.Norrivo;

namespace Tempo_API_Contpaq
{
    public class ClientAuth_Contpaqi : Model.ClientInfo
    {
        public ClientAuth_Contpaqi(string client, string secre, string scope, string auth, string call, string sip, string pk, string sk, string ba)
        {
            clientID = client;
            secret = secre;
            char[] delimitador = {','};
            // Splits on commas only, so surrounding spaces are kept: "a, b" yields "a" and " b".
            scopes = scope.Split(delimitador);
            authDir = auth;
            callBack = call;
            signInPolicy = sip;
            primaryKey = pk;
            secondaryKey = sk;
            baseAddress = ba;
        }

        public IPublicClientApplication _publicClientApplication;
        public AuthenticationResult result;
        public IAccount CurrentUser { get; set; }
        
        public IAccount account { get; set; }
        /// <summary>
        /// If any builder step throws, the catch only logs, and the method returns the field's
        /// previous value, which is null on a first failed call.
        /// </summary>
        public IPublicClientApplication BuildClient()
        {
            try
            {
                // Adds "dc=" plus the sign-in policy value as an extra query parameter on
                // authorization requests, and registers LogDelegate for verbose logging with
                // personal data included.
                _publicClientApplication = PublicClientApplicationBuilder.Create(clientID)
                .WithB2CAuthority(authDir)
                .WithExtraQueryParameters("dc=" + signInPolicy)
                .WithLogging(LogDelegate, LogLevel.Verbose, true, null)
                .WithRedirectUri(callBack)
                .Build();

                // Hooks cache serialization so that accounts signed in earlier can be found by the
                // silent methods.
                TokenCacheHelper.EnableSerialization(_publicClientApplication.UserTokenCache);
            }
            catch (Exception ex)
            {
                Console.WriteLine("Error: " + ex.Message);
            }

            return _publicClientApplication;
        }

        /// <summary>
        /// On success it records the signed-in account in the account property; on any exception it
        /// shows the full exception text in a dialog and returns null.
        /// </summary>
        public async Task<AuthenticationResult> DoAuthenticate(IEnumerable<string> scopes)
        {
            try
            {
                var authResult = await AquireTokenInteractiveAsync(scopes);
                account = authResult.Account;
                return authResult;
            }
            catch (Exception ex)
            {
                MessageBox.Show(string.Format("Error: {0}", ex));
                return null;
            }
        }

        /// <summary>
        /// Fails when no usable cached account exists, because MSAL then requires interaction; the
        /// exception is shown in a dialog and null is returned.
        /// </summary>
        public async Task<AuthenticationResult> DoAuthenticateAut(IEnumerable<string> scopes)
        {
            try
            {
                var authResult = await AquireTokenSilentAsync(scopes);
                account = authResult.Account;
                return authResult;
            }
            catch (Exception ex)
            {
                MessageBox.Show(string.Format("Error: {0}", ex));
                return null;
            }
        }

        private async Task<AuthenticationResult> AquireTokenSilentAsync(IEnumerable<string> scopes)
        {
            // Blocks on the account list rather than awaiting it, then picks the first account, or
            // null when the cache is empty.
            var accounts = _publicClientApplication.GetAccountsAsync().GetAwaiter().GetResult();
            return await _publicClientApplication.AcquireTokenSilent(scopes, accounts.FirstOrDefault())
                .ExecuteAsync().ConfigureAwait(false);
        }

        /// <summary>
        /// Uses the system browser, since the embedded web view is turned off.
        /// </summary>
        public async Task<AuthenticationResult> AquireTokenInteractiveAsync(IEnumerable<string> scopes)
        {
            return await _publicClientApplication.AcquireTokenInteractive(scopes)
                .WithUseEmbeddedWebView(false)
                .ExecuteAsync().ConfigureAwait(false);
        }

        /// <summary>
        /// Uses the constructor's scopes and the embedded web view, and resumes on the captured
        /// context. On failure it returns whatever result held before.
        /// </summary>
        public async Task<AuthenticationResult> AuthenticateUserAsync()
        {
            try
            {
                result = await _publicClientApplication.AcquireTokenInteractive(scopes)
                    .WithUseEmbeddedWebView(true)
                     .ExecuteAsync().ConfigureAwait(true);

                CurrentUser = result.Account;
            }
            catch (Exception ex)
            {
                Console.WriteLine("Error Acquiring Token:{0}" + ex.Message);
            }

            return result;
        }

        public async Task<AuthenticationResult> GetAccessTokenSilentAsync()
        {
            try
            {
                // Returns null when user interaction is required, so a caller can fall back to an
                // interactive sign-in.
                var accounts = await _publicClientApplication.GetAccountsAsync();

                return await
                (_publicClientApplication.AcquireTokenSilent(scopes, accounts.FirstOrDefault()))
                .ExecuteAsync();
            }
            catch (MsalUiRequiredException)
            {

                return null;
            }
            catch (Exception ex)
            {
                Console.WriteLine("Error Acquiring Token Silently:{0}" + ex.Message);
                return null;
            }
        }

        /// <summary>
        /// Returns true for any non-empty string; the token's content is not inspected.
        /// </summary>
        public bool ValidateToken(string token)
        {
            if (!String.IsNullOrEmpty(token))
                return true;

            return false;
        }

        /// <summary>
        /// Removes every cached account, so later silent calls need a new interactive sign-in.
        /// </summary>
        public async Task SignOutUserAsync()
        {
            var accounts = await _publicClientApplication.GetAccountsAsync();

            foreach (var accountToRemove in accounts)
            {
                await _publicClientApplication.RemoveAsync(accountToRemove);
            }
        }

        /// <summary>
        /// Receives MSAL log messages with their level and a flag saying whether they contain
        /// personal data.
        /// </summary>
        public void LogDelegate(LogLevel level, string message, bool containsPii)
        {
            string acumulador = String.Empty;
            Action accion;
            

            if(containsPii)
            accion = delegate () { acumulador = acumulador + message + Environment.NewLine; };
            else
            accion = delegate () { acumulador = acumulador + message + Environment.NewLine; };
        }
    }
}
