<nav id="topnav" class="navbar navbar-expand-lg navbar-__navbartype bg-__navbarbgvariant navbar-__navbartextcolor">
	<a class="navbar-brand" href="./"><?php echo SITE_NAME; ?></a>
	__ifloginconditionopen
	__menuincludestatementnavbartopleft
	__menuincludestatementnavbartopright
	__usermenuincludestatement
	__ifloginconditionclose
</nav>
