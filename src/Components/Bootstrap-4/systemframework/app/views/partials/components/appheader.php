<?php
__allmenulist
?>
<div id="appheader" data-submenu="__navbartype" __submenustylelisttag>
	__allpagemenulist
	__menuhtmlcontent
</div>
