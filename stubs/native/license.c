/* Stand-in for license.dll, the Windows library that checks the program's licence with the licence
   server. It always refuses, on every setting and date: no valid check, no hash that completes one,
   no user, no licence number, no accepted code, no form opened. */
int CheckWebLicIsOk(int product) { return 0; }
int CheckLicIsOk(int product) { return 0; }
int GetHash(void) { return 0; }
int GetLockNo(void) { return 0; }
int OpenWebLicForm(int product) { return 0; }
int OpenWebExtendForm(int product) { return 0; }
int OpenWebRevokeForm(int product) { return 0; }
int GetUserName(char *name) { if (name) name[0] = 0; return 0; }
int GetUserNameEx(char *name, int length) { if (name && length > 0) name[0] = 0; return 0; }
int GetLicenseNumber(char *number, int length) { if (number && length > 0) number[0] = 0; return 0; }
