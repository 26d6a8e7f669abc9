<!DOCTYPE html>
<!-- Stand-in for the help wiki (a DokuWiki) that the help window (002's frmHelp) reads: a page with the
     wiki's index of help pages as the wiki lists it, a list entry of class levelN (N the depth) with a link
     per page. python3 -m http.server serves this file for every /doku.php?id=... (see README, Stand-ins). -->
<html>
<head><meta charset="utf-8"><title>Help</title></head>
<body>
<h1>Help</h1>
<p>The help pages of the program, one per job.</p>
<ul class="idx">
<li class="level1 node"><div class="li"><a href="/doku.php?id=wiki:machines" class="wikilink1" title="wiki:machines">Machines</a></div>
<ul class="idx">
<li class="level2"><div class="li"><a href="/doku.php?id=wiki:machines:settings" class="wikilink1" title="wiki:machines:settings">Machine settings</a></div></li>
</ul></li>
<li class="level1 node"><div class="li"><a href="/doku.php?id=wiki:files" class="wikilink1" title="wiki:files">Program files</a></div>
<ul class="idx">
<li class="level2"><div class="li"><a href="/doku.php?id=wiki:files:send" class="wikilink1" title="wiki:files:send">Send to the machine</a></div></li>
<li class="level2"><div class="li"><a href="/doku.php?id=wiki:files:receive" class="wikilink1" title="wiki:files:receive">Receive from the machine</a></div></li>
<li class="level2"><div class="li"><a href="/doku.php?id=wiki:files:usb" class="wikilink1" title="wiki:files:usb">Copy to a USB drive</a></div></li>
</ul></li>
<li class="level1"><div class="li"><a href="/doku.php?id=wiki:compare" class="wikilink1" title="wiki:compare">Compare and search</a></div></li>
</ul>
</body>
</html>
