<div id="sidebar" class="sidenav sidenav-__sidenavfixedpos bg-__sidenavbarbgvariant navbar-__sidenavbartextcolor">
	<a class="navbar-brand" href="./"><?php echo SITE_NAME; ?></a>
	__ifloginconditionopen
	__userprofileincludestatement
	__menuincludestatementnavbarsideleft
	__ifloginconditionclose
</div>
