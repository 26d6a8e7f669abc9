/* Stand-in for kernel32.dll's FindFirstFileW, FindNextFileW and FindClose, the Windows folder walk
   that FileSearchView declares. It lists a folder with opendir/readdir/stat. Mono on Linux marshals
   the declarations' CharSet.Auto as UTF-8, so the path comes in as UTF-8 and the find data is
   filled in FileSearchView's declared layout: attributes, creation/access/write FILETIMEs, size
   high/low, two reserved ints, then a 520-byte name and a 28-byte short name (left empty).
   The path may use '\' or '/'; its last part is the name pattern ('*', '?', no case; "*.*" is
   every name). A handle is a small slot number; -1 is INVALID_HANDLE_VALUE. */
#define _GNU_SOURCE
#include <dirent.h>
#include <fnmatch.h>
#include <limits.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

typedef struct {
  uint32_t attributes, creation[2], access[2], write[2], size_high, size_low, reserved[2];
  char name[520], alternate[28];
} find_data;

static struct { DIR *dir; char folder[PATH_MAX], pattern[NAME_MAX + 1]; } slots[256];

static void filetime(uint32_t *ft, struct timespec t) {
  uint64_t ticks = ((uint64_t)t.tv_sec + 11644473600ULL) * 10000000ULL + t.tv_nsec / 100;
  ft[0] = (uint32_t)ticks; ft[1] = (uint32_t)(ticks >> 32);
}

/* Reads on to the next name that matches the slot's pattern and fills data; 0 at the end. */
static int next(int slot, find_data *data) {
  struct dirent *entry;
  char full[PATH_MAX];
  struct stat st;
  while ((entry = readdir(slots[slot].dir)) != NULL) {
    if (fnmatch(slots[slot].pattern, entry->d_name, FNM_CASEFOLD) != 0) continue;
    snprintf(full, sizeof full, "%s/%s", slots[slot].folder, entry->d_name);
    if (stat(full, &st) != 0 && lstat(full, &st) != 0) continue;
    memset(data, 0, sizeof *data);
    data->attributes = S_ISDIR(st.st_mode) ? 0x10 : access(full, W_OK) == 0 ? 0x80 : 0x01;
    filetime(data->creation, st.st_ctim);
    filetime(data->access, st.st_atim);
    filetime(data->write, st.st_mtim);
    data->size_high = S_ISDIR(st.st_mode) ? 0 : (uint32_t)((uint64_t)st.st_size >> 32);
    data->size_low = S_ISDIR(st.st_mode) ? 0 : (uint32_t)st.st_size;
    strncpy(data->name, entry->d_name, sizeof data->name - 1);
    return 1;
  }
  return 0;
}

intptr_t FindFirstFileW(const char *path, find_data *data) {
  char copy[PATH_MAX], *cut;
  int slot;
  for (slot = 0; slot < 256 && slots[slot].dir != NULL; slot++);
  if (path == NULL || slot == 256 || strlen(path) >= sizeof copy) return -1;
  strcpy(copy, path);
  for (cut = copy; *cut; cut++) if (*cut == '\\') *cut = '/';
  cut = strrchr(copy, '/');
  if (cut == NULL) { strcpy(slots[slot].folder, "."); cut = copy - 1; }
  else if (cut == copy) strcpy(slots[slot].folder, "/");
  else { *cut = 0; strcpy(slots[slot].folder, copy); }
  if (strlen(cut + 1) > NAME_MAX) return -1;
  strcpy(slots[slot].pattern, strcmp(cut + 1, "*.*") == 0 ? "*" : cut + 1);
  if ((slots[slot].dir = opendir(slots[slot].folder)) == NULL) return -1;
  if (next(slot, data)) return slot + 1;
  closedir(slots[slot].dir);
  slots[slot].dir = NULL;
  return -1;
}

int FindNextFileW(intptr_t handle, find_data *data) {
  return handle > 0 && handle <= 256 && slots[handle - 1].dir != NULL && next((int)handle - 1, data);
}

int FindClose(intptr_t handle) {
  if (handle <= 0 || handle > 256 || slots[handle - 1].dir == NULL) return 0;
  closedir(slots[handle - 1].dir);
  slots[handle - 1].dir = NULL;
  return 1;
}
