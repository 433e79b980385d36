/* Stand-in for wininet.dll's InternetSetCookieA, which MainFrm calls at load to hand the session
   cookie to the browser engine. Mono has no browser engine here to read cookies: it only succeeds. */
int InternetSetCookieA(const char *url, const char *name, const char *data)
{
    (void)url; (void)name; (void)data;
    return 1;
}
