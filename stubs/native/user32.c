/* Stand-in for user32.dll's RegisterWindowMessage, which frmHelp (002) calls for its WM_SHOWME message.
   As on Windows, a name gets a number in 0xC000..0xFFFF that is the same for that name in every
   process (here a hash of the name); no name gives 0. */
unsigned int RegisterWindowMessage(const char *name) {
  unsigned int hash = 2166136261u;
  if (name == 0 || *name == 0) return 0;
  for (; *name; name++) hash = (hash ^ (unsigned char)*name) * 16777619u;
  return 0xC000 + hash % 0x4000;
}
